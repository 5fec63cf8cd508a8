Imports NUnit.Framework

''' <summary>The style block and the V1, V2 and V3 headers.</summary>
Public Class HeaderTests

    ''' <summary>
    ''' Seeds company 7 with student 42 (string id S42) holding two of three roles, a theme row,
    ''' renamed student-view titles and tab permissions for role 3. SignIn builds on it, so every
    ''' header expectation below rests on these rows.
    ''' </summary>
    Private Shared Sub Site()
        Db.Company()
        Db.Exec("INSERT INTO tblStudent (StudentIdPrimary, StudentId, CompanyId, FirstName, LastName) VALUES (42, 'S42', 7, 'Sam', 'Spade')")
        Db.Exec("INSERT INTO tblRoles (RoleName, RoleDefault, CompanyId) VALUES ('Administrator', 'administrator', 7)")
        Db.Exec("INSERT INTO tblRoles (RoleName, RoleDefault, CompanyId) VALUES ('Supervisor', 'supervisor', 7)")
        Db.Exec("INSERT INTO tblRoles (RoleName, RoleDefault, CompanyId) VALUES ('Field Trainer', 'instructor', 7)")
        ' RoleId 1 and 3 mean Administrator and Field Trainer only if tblRoles numbers the rows
        ' above from 1 in insert order, which the RoleId=3 link assertions rely on.
        Db.Exec("INSERT INTO tblStudentRoles (StudentIdPrimary, RoleId) VALUES (42, 1)")
        Db.Exec("INSERT INTO tblStudentRoles (StudentIdPrimary, RoleId) VALUES (42, 3)")
        ' The row is assigned to 'Administrator', yet the style tests pass login type "admin" and
        ' expect this row. Colours stored as bare hex such as 'EEEEEE' are expected back as
        ' '#EEEEEE'.
        Db.Exec("INSERT INTO tblTheme (ThemeId, CompanyId, ThemeAssign, PageTitle, PageWidth, PageHeight, TableBgColor, TableTitleBgColor, TableLineInverseColor, TableTitleTextColor, StudentListNameforStudents) VALUES (1, 7, 'Administrator', 'Admin Pages', 1024, 700, 'EEEEEE', '123456', 'ABCDEF', '654321', 'Officers')")
        Db.Exec("INSERT INTO tblStudentViewConfigure (CompanyId, HomeTitle, MyCoursesTitle, AllCoursesTitle, LogOutTitle) VALUES (7, 'Start', 'My Classes', 'Catalogue', 'Leave')")
        ' Each row grants role 3 with IsOn 1. SignIn loads them into the session tab flags, which
        ' is why the first V2 header shows a Setup tab.
        For Each permission In {"RoleOrganizationTab", "RoleSetupTab", "RoleLiveTab"}
            Db.Exec("INSERT INTO tblRoles_RolePermissions (CompanyId, RoleId, RolePermissionId, RoleName, PermissionName, IsOn) VALUES (7, 3, 1, 'Instructor', @p0, 1)", permission)
        Next
        SessionCompany.CompanyID = "7"
    End Sub

    ''' <summary>
    ''' The style writers return CSS text and also hand the theme values back through ByRef
    ''' arguments, so plain locals are passed in and read afterwards.
    ''' </summary>
    <Test>
    Public Sub StyleBlockFromLoginTypeTheme()
        ' Run supplies the HttpContext and session that the code under test reads; the lambda
        ' returns Nothing only to fit the delegate.
        AspNetHost.Run(Function()
                           Site()
                           Dim width, height As Short
                           Dim inner = "", title = "", bg = "", titleBg = "", inverse = "", titleText = ""
                           Dim css = New HeaderMenu().WriteStyleSheetsAdmin(width, height, inner, "", title, bg, titleBg, inverse, titleText, "admin")
                           StringAssert.Contains("width: 1024px;", css)
                           StringAssert.Contains(".GridViewRowStyle {background-color: #EEEEEE;}", css)
                           StringAssert.Contains(".GridViewHeaderStyle {color:#654321;background-color:#123456;", css)
                           ' Traced: PageWidth 1024 and PageHeight 700 come back as numbers,
                           ' PageTitle comes back unchanged, and each of the four colours gains a
                           ' leading '#'.
                           Assert.AreEqual({"1024", "700", "Admin Pages", "#EEEEEE", "#123456", "#ABCDEF", "#654321"}, {width.ToString(), height.ToString(), title, bg, titleBg, inverse, titleText})

                           ' V2 receives the variables V1 already filled, so these assertions show
                           ' only that the values hold. The new check is V2's own rule text, its
                           ' alternating row built from inverse colour ABCDEF.
                           css = New HeaderMenu().WriteStyleSheetsAdminV2(width, height, inner, "", title, bg, titleBg, inverse, titleText, "admin")
                           StringAssert.Contains(".GridViewAlternatingRowStyle {background-color:#ABCDEF; }", css)
                           Assert.AreEqual({"1024", "#123456"}, {width.ToString(), titleBg})
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub StyleBlockFallsBackToAllRowThenDefaults()
        AspNetHost.Run(Function()
                           Site()
                           Db.Exec("INSERT INTO tblTheme (ThemeId, CompanyId, ThemeAssign, PageWidth, TableBgColor) VALUES (2, 7, 'all', 990, 'DDDDDD')")
                           Dim width, height As Short
                           Dim inner = "", title = "", bg = "", titleBg = "", inverse = "", titleText = ""
                           ' No row is assigned to Supervisor, so the lower-case 'all' row gives
                           ' width 990 and background DDDDDD. Its null TableTitleBgColor falls to
                           ' the default #F4F9FE rather than to empty.
                           Dim css = New HeaderMenu().WriteStyleSheetsAdminV2(width, height, inner, "", title, bg, titleBg, inverse, titleText, "supervisor")
                           StringAssert.Contains("width: 990px;", css)
                           Assert.AreEqual({"990", "#DDDDDD", "#F4F9FE"}, {width.ToString(), bg, titleBg})

                           ' With every theme row gone, including Administrator's, only fixed
                           ' defaults remain: 900 by 800, white background and inverse colour, and
                           ' black title text.
                           Db.Exec("DELETE FROM tblTheme")
                           css = New HeaderMenu().WriteStyleSheetsAdmin(width, height, inner, "", title, bg, titleBg, inverse, titleText, "admin")
                           StringAssert.Contains("width: 900px;", css)
                           Assert.AreEqual({"900", "800", "#FFFFFF", "#F4F9FE", "#FFFFFF", "#000000"}, {width.ToString(), height.ToString(), bg, titleBg, inverse, titleText})
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' WriteHeaderV1 picks the admin or student menu from SessionCompany.LoginType, so one test
    ''' calls it twice with the session switched between them.
    ''' </summary>
    <Test>
    Public Sub HeaderV1ForAdminAndStudent()
        AspNetHost.Run(Function()
                           Site()
                           SessionCompany.LoginType = "admin"
                           SessionAdminRole.RoleOrganization = True
                           Dim width As Short = 1024, height As Short = 700
                           ' The last two arguments are Site's student key 42 and role 3. The
                           ' matching Field Trainer item is expected as ActiveLink with LoginType
                           ' Instructor, capitalised although RoleDefault holds 'instructor'.
                           Dim header = New IncludeFunctions().WriteHeaderV1("Organization", width, height, "900", "", "", "Admin Pages", "", "42", "3")
                           StringAssert.Contains("<title>Admin Pages</title>", header)
                           StringAssert.Contains("<li id='Field Trainer'><a  class = 'ActiveLink' href='../Content/Content.aspx?LoginType=Instructor&RoleId=3'>Field Trainer</a></li>", header)
                           StringAssert.Contains("Organization/AdminOrganization.aspx?CompanyId=7", header)
                           StringAssert.DoesNotContain("AdminStudentList.aspx", header)

                           SessionCompany.LoginType = "Student"
                           For Each flag In {"RoleAllCourses", "RoleMySchedule", "RoleMyTranscripts", "RoleMyDiscuss", "RoleMyProfile"}
                               Web.HttpContext.Current.Session(flag) = "True"
                           Next
                           SessionStudentRole.RoleFTO = "False"
                           Db.Exec("UPDATE tblStudentViewConfigure SET ViewScheduleTitle = 'Schedule', MyTranscriptsTitle = 'Records', MyProfileTitle = 'Me', DiscussTitle = 'Talk', EvaluateTitle = 'Rate', FTOTitle = 'Field'")
                           header = New IncludeFunctions().WriteHeaderV1("AllCourses", width, height, "900", "", "", "Admin Pages", "", "", "")
                           StringAssert.Contains("Catalogue", header)
                           StringAssert.Contains("My Classes", header)
                           StringAssert.DoesNotContain("AdminOrganization.aspx", header)
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' Records role 3 as S42's current role and loads its tab flags into the session, then stores
    ''' the student and role ids there too; the returned page is reused for rendering.
    ''' </summary>
    Private Shared Function SignIn() As HeaderMenu
        Site()
        Dim page As New HeaderMenu()
        page.AssignAllRolesAndThemesV2("admin", String.Empty, "S42", "3", "7")
        SessionCompany.StudentId = "S42"
        SessionCompany.RoleId = "3"
        Return page
    End Function

    <Test>
    Public Sub HeaderV2TabsFollowRoleFlags()
        AspNetHost.Run(Function()
                           Dim page = SignIn()
                           Dim width, height As Short
                           Dim bg = "", titleBg = "", inverse = "", titleText = ""
                           Dim header = page.DisplayV2(HeaderMenu.HeaderTypeName.PullDownMenu, "Organization", Nothing, "42", "S42", width, height, "", "", "", bg, titleBg, inverse, titleText, "admin", "3")
                           StringAssert.Contains("</style>", header)
                           ' Role 3 is current, so its item is active. The selected Organization
                           ' tab gets the wide selected class and carries login type, student and
                           ' role in its query string.
                           StringAssert.Contains("<li id='Field Trainer' class = 'ActiveLink'>", header)
                           StringAssert.Contains("Organization2/AdminOrganization.aspx?CompanyId=7&LoginType=admin&StudentId=S42&RoleId=3' class='menulinkSelected_wide'>", header)
                           StringAssert.Contains("&nbsp;Setup</a>", header)
                           StringAssert.DoesNotContain("&nbsp;Reports</a>", header)

                           ' Three inputs change together with the trailing False, and the Setup
                           ' tab, Live tab and style block are expected to be gone together; the
                           ' test does not show which input removes which.
                           SessionCurrentRole.RoleSetupTab = False
                           SessionConfigure.ClassroomConfigured = False
                           header = page.DisplayV2(HeaderMenu.HeaderTypeName.PullDownMenu, "Organization", Nothing, "42", "S42", width, height, "", "", "", bg, titleBg, inverse, titleText, "admin", "3", False)
                           StringAssert.DoesNotContain("&nbsp;Setup</a>", header)
                           StringAssert.DoesNotContain("&nbsp;Live</a>", header)
                           StringAssert.DoesNotContain("</style>", header)
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' V3 renders the person's name and a Setup link routed through Forward.aspx, with the company
    ''' URL prefixed and its query HTML-encoded. It also shows the current role in brackets beside
    ''' the other role.
    ''' </summary>
    <Test>
    Public Sub HeaderV3RendersRadMenus()
        AspNetHost.Run(Function()
                           Dim page = SignIn()
                           Dim width, height As Short
                           Dim bg = "", titleBg = "", inverse = "", titleText = ""
                           Dim header = page.DisplayV3(HeaderMenu.HeaderTypeName.PullDownMenu, "Organization", Nothing, "42", "S42", width, height, "", "", "", bg, titleBg, inverse, titleText, "admin", "3")
                           StringAssert.Contains("<span class='loginUser' style='float:left; margin-top: 5px;'> Sam Spade </span>", header)
                           StringAssert.Contains("<a href=""Forward.aspx?Forward=http://acme.example/Setup2/AdminSetup.aspx?CompanyId=7&amp;LoginType=admin&amp;StudentId=S42&amp;RoleId=3 """, header)
                           StringAssert.Contains(">Dashboard</a>", header)
                           StringAssert.DoesNotContain(">Reports</a>", header)
                           StringAssert.Contains(">(Field Trainer)</a>", header)
                           StringAssert.Contains(">Administrator</a>", header)
                           Return Nothing
                       End Function)
    End Sub

End Class
