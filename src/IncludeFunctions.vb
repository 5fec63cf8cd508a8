#Region "Imports"

Imports System.Data.SqlClient
Imports System.IO
Imports System.XML
Imports System.Configuration
Imports System.Collections
Imports System.Object
Imports System.Web
Imports System.Web.UI
Imports Common.Configuration
Imports Common.DateTimeFunctions
Imports Common.MiscFunctions

#End Region

''' <summary>
''' Builds the HTML for the top part of admin pages as strings, from session-state objects and the
''' database named by "AdminDBConnectionString". WriteHeaderV1 is the entry point: it opens the
''' outer page table and puts the banner from DisplayTitleAdminV1, the role tabs from
''' DisplayRolesTabsV1 and the side menu from DisplayAdminMenu into it, then adds the row from
''' AddName. Each method that reads the database opens its own SqlConnection, reads with
''' parameterized SQL and closes the reader and connection in a Finally block. Which links and tabs
''' appear depends on the login type, the per-role flags and the configuration switches read from
''' the session objects and GlobalVariables. The returned markup ends with tags still open, so the
''' page that uses it must write the closing tags in the right order.
''' </summary>
Public Class IncludeFunctions
    Inherits System.Web.UI.Page

#Region " Properties "

    ''' <summary>
    ''' Set by the constructor from configuration. DisplayAdminMenu and DisplayRolesTabsV1 each
    ''' declare a local variable with the same name, which hides this field inside those methods.
    ''' </summary>
    Private strConnection As String

    ''' <summary>
    ''' Built by the constructor from strConnection but not opened there. The query methods in this
    ''' class make and open their own local connections instead of using this one.
    ''' </summary>
    Private cn1 As SqlConnection
    ''' <summary>
    ''' Declared without a type, so it holds an Object and calls on it are late-bound. The
    ''' constructor gives it the command returned by cn1.CreateCommand.
    ''' </summary>
    Private cmd1
    ''' <summary>
    ''' Reader field. The query methods below read through local readers named dr instead.
    ''' </summary>
    Private dr1 As SqlDataReader

#End Region

#Region " Class New "

    ''' <summary>
    ''' Runs when the page object is created, before any of the rendering methods. If the
    ''' "AdminDBConnectionString" entry is missing, ConnectionStrings returns Nothing and reading
    ''' ConnectionString throws, so the page cannot be built without that entry.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' STEP 1:  ESTABLISH CONNECTION.
        strConnection = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString

        ' STEP 2:  CREATE COMMAND OBJECT.
        cn1 = New SqlConnection(strConnection)
        ' CreateCommand returns a SqlCommand already tied to cn1, with no SQL text set. Nothing
        ' here runs it or opens the connection.
        cmd1 = cn1.CreateCommand()
    End Sub

#End Region

#Region " Responses "

    ''' <summary>
    ''' Builds the page frame in three parts: the banner table (title plus role tabs), then a
    ''' side-menu column, then a content area. The page width goes into the outer table and the
    ''' banner table. The ByRef size, colour and title arguments are only read, so the caller's
    ''' variables are never changed. RelativeFolder goes to DisplayAdminMenu to prefix its links,
    ''' and MenuName picks which menu item is shown as selected.
    ''' </summary>
    Public Function WriteHeaderV1 _
   (ByVal MenuName As String, _
    ByRef frmPageWidth As Short, _
    ByRef frmPageHeight As Short, _
    ByRef frmAppearInnerTableWidthSub As String, _
    ByRef frmAppearMenuBgColorSub As String, _
    ByVal frmPrinter As String, _
    ByRef frmPageTitle As String, _
    ByVal PrinterFriendly As String, _
    ByVal StudentIdPrimary As String, _
    ByVal RoleId As String, _
    Optional ByVal RelativeFolder As String = "../", _
    Optional ByVal ChoiceOfMenu As String = "Content"
    ) As String

        Dim sHeader As String
        ' Starting from Nothing is harmless because both branches below assign a full string
        ' before anything is appended.
        sHeader = Nothing

        ' The comparison is exact and case-sensitive: only "Plain" gives a left-aligned outer
        ' table. For example, "plain", "" or Nothing all give the centered layout, because VB
        ' treats a Nothing string as equal to "".
        If PrinterFriendly <> "Plain" Then
            sHeader = "	<table cellspacing='0' cellpadding='0' align='center' width='" & frmPageWidth & "' bgcolor='ffffff' border='0'>" & vbCrLf
        Else
            sHeader = "	<table cellspacing='0' cellpadding='0' align='left' width='" & frmPageWidth & "' bgcolor='ffffff' border='0'>" & vbCrLf
        End If
        ' TOP BANNER
        sHeader = sHeader & "	<tr><td>" & vbCrLf
        ' Banner table, fixed at 100 pixels high and as wide as the outer table. The theme's title
        ' background colour is inserted exactly as stored, so its format is whatever
        ' SessionCompanyTheme holds.
        sHeader = sHeader & "	<table width = '" & frmPageWidth & "' height = '100' bgcolor = " & SessionCompanyTheme.TitleImageBackColor & " border = '0' cellpadding = '0' cellspacing = '0'>" & vbCrLf
        ' The title rows come first so they sit above the tabs inside the same banner table. Help
        ' is requested as True, and the title shown comes from frmPageTitle.
        sHeader = sHeader & DisplayTitleAdminV1(True, frmPageWidth, frmPageTitle, SessionCompany.CompanyID, StudentIdPrimary)
        ' Adds the role tabs for StudentIdPrimary. RoleId decides which tab gets the ActiveLink
        ' class, so it must use the same id text the database returns for tblStudentRoles.RoleId.
        sHeader = sHeader & DisplayRolesTabsV1(True, frmPageWidth, frmPageTitle, SessionCompany.CompanyID, StudentIdPrimary, RoleId)

        ' Closes the banner table and then its outer row. This keeps the banner self-contained
        ' before the sub-menu row starts.
        sHeader = sHeader & "	</table>" & vbCrLf
        sHeader = sHeader & "	</td></tr>" & vbCrLf

        ' SUB MENU
        sHeader = sHeader & "	<tr><td>" & vbCrLf

        '-----------------------------------------------------------------------
        sHeader = sHeader & vbCrLf
        ' These HTML comments only mark the menu section in the page source and have no effect on
        ' layout.
        sHeader = sHeader & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sHeader = sHeader & "	<!-- ''''''''''''''''''''''''''''''''Menu'''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sHeader = sHeader & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sHeader = sHeader & vbCrLf
        ' This layout table holds the menu column on the left. Its row and first cell are opened
        ' here, and the cell is closed after the menu table below.
        sHeader = sHeader & "	<table align='left' height='100%' cellpadding = '0' cellspacing = '0' border = '0'>" & vbCrLf
        sHeader = sHeader & "	<tr valign = 'top'>" & vbCrLf
        sHeader = sHeader & "	<td>" & vbCrLf
        '-----------------------------------------------------------------------
        sHeader = sHeader & "	<table class = 'Menu_Back' width = '100%' align = 'left' border = '0' cellspacing = '1' cellpadding = '1' width = '160'>" & vbCrLf
        ' The menu uses the session's StudentId, not the StudentIdPrimary argument, and the
        ' session's CompanyID. MenuName is matched without regard to case against fixed keys such
        ' as "student" or "setup" to choose the selected style.
        sHeader = sHeader & DisplayAdminMenu(MenuName, frmPageWidth, SessionCompany.CompanyID, SessionCompany.StudentId, RelativeFolder)
        sHeader = sHeader & "	</table>" & vbCrLf
        '------------
        sHeader = sHeader & "	</td>" & vbCrLf
        '------------
        '-----------------------------------------------------------------------
        '-----------------------------------------------------------------------
        sHeader = sHeader & "	<table width = '" & frmAppearInnerTableWidthSub & "' border='0' cellpadding = '0' cellspacing = '0' align = 'center'>" & vbCrLf
        '------------
        sHeader = sHeader & AddName("Students: Modify Student", frmAppearInnerTableWidthSub, "")
        ' Adds a further row and cell, aligned to the top and centred, for the page body. This
        ' follows the row that AddName just opened.
        sHeader = sHeader & "	<tr><td valign = 'top' align='center'>" & vbCrLf
        ' Wraps the page body in a div with the id 'Contemp'. The div is left open for the caller
        ' to close.
        sHeader = sHeader & "	<div id = 'Contemp'>" & vbCrLf
        '------------
        sHeader = sHeader & "	<table width = '100%' align = 'right' border = '0'>" & vbCrLf
        '------------
        sHeader = sHeader & "	<tr><td valign = 'top' align='left'>" & vbCrLf

        ' The result ends with these still open: the outer table and its row and cell, the menu
        ' layout row, the inner table with its rows, the Contemp div, and the last table, row and
        ' cell. The calling page must close them from the innermost outward.
        Return sHeader

    End Function

    ' used to create menu
    Function DisplayAdminMenu(ByVal sSub As String, ByVal frmPageWidthSub As Short, ByVal frmCompanyId As Short, ByVal sStudentId As String, Optional ByVal RelativeFolder As String = "../") As String
        ' Builds the menu rows for the logged-in user in one of two shapes. Student logins get a
        ' list of links with titles read from the database. Every other login type gets one table
        ' row with a cell for each area its role flags allow. In both shapes, sSub is lower-cased
        ' and compared with a fixed key for each item, and a match switches that item to the
        ' selected CSS class. The menu is placed inside the Menu_Back table opened by
        ' WriteHeaderV1.
        Dim sMenu As String = String.Empty
        Dim MySQL As String = String.Empty
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        Dim cn As SqlConnection
        ' This local variable hides the class field of the same name. It is only set in the
        ' Student branch.
        Dim strConnection As String

        cn = Nothing
        ' Starting dr at Nothing lets the Finally block tell whether ExecuteReader ever returned a
        ' reader before it closes it.
        dr = Nothing
        ' All student link titles start empty. If the company has no tblStudentViewConfigure row,
        ' the links are still written but with empty text and tooltips.
        Dim sMyCoursesTitle As String = String.Empty
        Dim sAllCoursesTitle As String = String.Empty
        Dim sMyScheduleTitle As String = String.Empty
        Dim sMyTranscriptsTitle As String = String.Empty
        Dim sEvaluateTitle As String = String.Empty
        Dim sDiscussTitle As String = String.Empty
        Dim sHomeTitle As String = String.Empty
        Dim sMyProfileTitle As String = String.Empty
        Dim sLogOutTitle As String = String.Empty
        Dim sFTOTitle As String = String.Empty

        ' Both sides are lower-cased, so "Student", "STUDENT" and "student" all choose the student
        ' menu. Any other login type, including an empty one, takes the admin branch.
        If LCase(SessionCompany.LoginType) = LCase("Student") Then
            '----------------------------------------------------
            ' STUDENT VIEW TITLES
            '----------------------------------------------------
            MySQL = "SELECT * From tblStudentViewConfigure Where CompanyId= @CompanyId"
            '------------------------
            strConnection = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
            '------------------------
            cn = New SqlConnection(strConnection)
            ' The company id is sent as a SqlParameter rather than joined into the SQL text. Only
            ' the first row returned is used.
            cmd = New SqlCommand(MySQL, cn)
            ' SqlClient accepts the parameter name without the leading @ and matches it to
            ' @CompanyId in the query. The value keeps the Short type of frmCompanyId.
            cmd.Parameters.AddWithValue("CompanyId", frmCompanyId)
            ' The connection is opened before the Try. If Open throws, the Finally block does not
            ' run, but no reader exists yet and the connection never opened.
            cn.Open()
            Try
            dr = cmd.ExecuteReader()
            '----------------------------------------------------
            If dr.Read() Then
                ' CStr on a database NULL throws an InvalidCastException, so every title column
                ' must be non-null. HtmlEncode is used because each title is written both into a
                ' title attribute and as link text.
                sMyCoursesTitle = HttpUtility.HtmlEncode(CStr(dr("MyCoursesTitle")))
                sAllCoursesTitle = HttpUtility.HtmlEncode(CStr(dr("AllCoursesTitle")))
                sMyScheduleTitle = HttpUtility.HtmlEncode(CStr(dr("ViewScheduleTitle")))
                sMyTranscriptsTitle = HttpUtility.HtmlEncode(CStr(dr("MyTranscriptsTitle")))
                sEvaluateTitle = HttpUtility.HtmlEncode(CStr(dr("EvaluateTitle")))
                sDiscussTitle = HttpUtility.HtmlEncode(CStr(dr("DiscussTitle")))
                sHomeTitle = HttpUtility.HtmlEncode(CStr(dr("HomeTitle")))
                sMyProfileTitle = HttpUtility.HtmlEncode(CStr(dr("MyProfileTitle")))
                sLogOutTitle = HttpUtility.HtmlEncode(CStr(dr("LogOutTitle")))
                sFTOTitle = HttpUtility.HtmlEncode(CStr(dr("FTOTitle")))
            End If
            Finally
                ' Closes the reader before the connection and runs even when a read or cast fails.
                ' This means the connection always goes back to the pool after a successful Open.
                If dr IsNot Nothing Then dr.Close()
                dr = Nothing
                cn.Close()
            End Try
            '----------------
            sMenu = sMenu & "	<tr><td>" & vbCr
            ' Student links are written as li items inside a ul with the id Topnav. The ul is
            ' placed within the menulink table.
            sMenu = sMenu & "	<table class='menulink'  cellpadding='0' cellspacing='0' border='0' width = '100%'>" & vbCr
            sMenu = sMenu & "	<ul id='Topnav'>" & vbCr
            '----------------
            If SessionConfigure.LawEnforcementConfigured And CBool(SessionStudentRole.RoleFTO) Then
                If LCase(sSub) = "fto" Then
                    ' The FTO link has no folder prefix, so it resolves against the current page's
                    ' folder. It carries the student's primary id, the company id and the login
                    ' type from the session, so FTOMain.aspx receives the same identity values.
                    sMenu = sMenu & "		<li class='selectedlink'><a href='FTOMain.aspx?StudentIdPrimary=" & _
                                                                SessionCompany.StudentIdPrimary & _
                                                                "&CompanyId=" & _
                                                                frmCompanyId & _
                                                                "&LoginType=" & _
                                                                SessionCompany.LoginType & _
                                                                "'  title = '" & _
                                                                sFTOTitle & _
                                                                "' >" & _
                                                                sFTOTitle & _
                                                                "</a></li>" & vbCr
                Else
                    sMenu = sMenu & "		<li class='activelink'><a href='FTOMain.aspx?StudentIdPrimary=" & _
                                                                SessionCompany.StudentIdPrimary & _
                                                                "&CompanyId=" & _
                                                                frmCompanyId & _
                                                                "&LoginType=" & _
                                                                SessionCompany.LoginType & _
                                                                "'  title = '" & _
                                                                sFTOTitle & _
                                                                "' >" & _
                                                                sFTOTitle & _
                                                                "</a></li>" & vbCr
                End If
            End If
            ' The My Courses link has no role check, so every student menu includes it. The key
            ' "mycourses" selects it.
            If LCase(sSub) = LCase("MyCourses") Then
                sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentView.asp?sIncludeExclude=Exclude'  title = '" & _
                                                            sMyCoursesTitle & _
                                                            "' >" & _
                                                            sMyCoursesTitle & _
                                                            "</a></li>" & vbCr
            Else
                sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentView.asp?sIncludeExclude=Exclude'  title = '" & _
                                                            sMyCoursesTitle & _
                                                            "' >" & _
                                                            sMyCoursesTitle & _
                                                            "</a></li>" & vbCr

            End If
            '----------------
            If CBool(SessionStudentRole.RoleAllCourses) Then
                ' Reached only when RoleAllCourses converts to True. The key "allcourses" marks
                ' the enrol page link as selected.
                If LCase(sSub) = LCase("AllCourses") Then
                    sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentEnroll.asp'  title = '" & _
                                                                sAllCoursesTitle & _
                                                                "' >" & _
                                                                sAllCoursesTitle & _
                                                                "</a></li>" & vbCr
                Else
                    sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentEnroll.asp'  title = '" & _
                                                                sAllCoursesTitle & _
                                                                "' >" & _
                                                                sAllCoursesTitle & _
                                                                "</a></li>" & vbCr
                End If
            End If
            '----------------
            If SessionConfigure.ClassroomConfigured And CBool(SessionStudentRole.RoleMySchedule) Then
                ' The schedule link needs both the classroom configuration switch and the
                ' student's schedule role. Its selection key is "classroom", not "myschedule".
                If LCase(sSub) = LCase("Classroom") Then
                    ' The StudentId passed in is added to the query string as it is. The link
                    ' opens the month view of the student's classroom schedule.
                    sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentClassroomMonthViewB.asp?StudentId=" & sStudentId & "' title = '" & _
                                                                sMyScheduleTitle & _
                                                                "' >" & _
                                                                sMyScheduleTitle & _
                                                                "</a></li>" & vbCr
                Else
                    sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentClassroomMonthViewB.asp?StudentId=" & sStudentId & "' title = '" & _
                                                                sMyScheduleTitle & _
                                                                "' >" & _
                                                                sMyScheduleTitle & _
                                                                "</a></li>" & vbCr
                End If
            End If
            '----------------
            If CBool(SessionStudentRole.RoleMyTranscripts) Then
                ' Transcript titles are trimmed before output, so spaces stored around the
                ' configured text do not appear in the link.
                If LCase(sSub) = LCase("Transcripts") Then
                    sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentTranscripts.asp'  title = '" & _
                                                                Trim(sMyTranscriptsTitle) & _
                                                                "' >" & _
                                                                Trim(sMyTranscriptsTitle) & _
                                                                "</a></li>" & vbCr
                Else
                    sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentTranscripts.asp'  title = '" & _
                                                                Trim(sMyTranscriptsTitle) & _
                                                                "' >" & _
                                                                Trim(sMyTranscriptsTitle) & _
                                                                "</a></li>" & vbCr
                End If
            End If
            '----------------
            If CBool(SessionStudentRole.RoleMyDiscuss) Then
                ' Discussion link, shown only when RoleMyDiscuss converts to True. It is selected
                ' by the key "discuss".
                If LCase(sSub) = LCase("Discuss") Then
                    sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentDiscuss.asp'  title = '" & _
                                                                Trim(sDiscussTitle) & _
                                                                "' >" & _
                                                                Trim(sDiscussTitle) & _
                                                                "</a></li>" & vbCr
                Else
                    sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentDiscuss.asp'  title = '" & _
                                                                Trim(sDiscussTitle) & _
                                                                "' >" & _
                                                                Trim(sDiscussTitle) & _
                                                                "</a></li>" & vbCr
                End If
            End If
            ' Like My Courses, the Home link has no role check and is always written for students.
            ' It is selected by the key "home".
            If LCase(sSub) = LCase("Home") Then
                sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentHome.asp'  title = '" & _
                                                            Trim(sHomeTitle) & _
                                                            "' >" & _
                                                            Trim(sHomeTitle) & _
                                                            "</a></li>" & vbCr
            Else
                sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentHome.asp'  title = '" & _
                                                            Trim(sHomeTitle) & _
                                                            "' >" & _
                                                            Trim(sHomeTitle) & _
                                                            "</a></li>" & vbCr
            End If
            '----------------
            If CBool(SessionStudentRole.RoleMyProfile) Then
                ' The profile link is selected by the key "password", not "myprofile". A page that
                ' passes "myprofile" would show it with the normal style.
                If LCase(sSub) = LCase("Password") Then
                    sMenu = sMenu & "		<li class='selectedlink'><a href='../Students/StudentMyProfile.asp'  title = '" & _
                                                                Trim(sMyProfileTitle) & _
                                                                "' >" & _
                                                                Trim(sMyProfileTitle) & _
                                                                "</a></li>" & vbCr
                Else
                    sMenu = sMenu & "		<li class='activelink'><a href='../Students/StudentMyProfile.asp'  title = '" & _
                                                               Trim(sMyProfileTitle) & _
                                                               "' >" & _
                                                               Trim(sMyProfileTitle) & _
                                                               "</a></li>" & vbCr
                End If
            End If
            ' The logout link is always last and always uses the activelink class, whatever sSub
            ' is.
            sMenu = sMenu & "		<li class='activelink'><a href='../logout.asp'  title = '" & _
                                                         Trim(sLogOutTitle) & _
                                                         "' >" & _
                                                         Trim(sLogOutTitle) & _
                                                         "</a></li>" & vbCr
            ' Ends the student menu with a closing row tag.
            sMenu = sMenu & "	</tr>" & vbCr
            '----------------------------------------------------
        Else
            '----------------------------------------------------'
            'Admin, Department, Section, Group, Instructor, FTO, Supervisor
            '----------------------------------------------------'

            '----------------------------------------------------
            sMenu = sMenu & "	<tr><td>" & vbCr
            ' The admin menu nests a full-width menulink table inside the Menu_Back cell. Inside
            ' it is a second table whose single row, opened below, holds every menu item as its
            ' own cell.
            sMenu = sMenu & "	<table class='menulink'  cellpadding='0' cellspacing='0' border='0' width = '100%'>" & vbCr
            sMenu = sMenu & "	<tr valign = 'top'><td>" & vbCr
            sMenu = sMenu & "	<table cellpadding='1' cellspacing='0' border='0'>" & vbCr
            ' All admin menu items that follow are cells in this one row, so they lay out side by
            ' side in the order written here.
            sMenu = sMenu & "    <tr>" & vbCr
            '-----------------------------------------------
            ' ORGANIZATION
            '-----------------------------------------------
            If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleOrganization) = LCase("True")) Or _
                ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleOrganization) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleOrganization) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleOrganization) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleOrganization) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleOrganization) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleOrganization) = LCase("True")) Then
                ' The If above allows this item only when the current login type's Organization
                ' flag reads "True" in any letter case. Both "dept" and "department" use the
                ' department role object. A login type not in the list shows no item. For example,
                ' LoginType "Section" with SectionRoleOrganization "true" passes the check.
                If LCase(sSub) = "organization" Then
                    ' The link starts with RelativeFolder, so with the default "../" and CompanyID
                    ' 5 the href begins "../Organization/AdminOrganization.aspx?CompanyId=5". The
                    ' arrow image uses the same prefix. Organization uses the _wide variants of
                    ' the CSS classes.
                    sMenu = sMenu & "     <td><a href='" & _
                          RelativeFolder & _
                           "Organization/AdminOrganization.aspx?CompanyId=" & _
                           SessionCompany.CompanyID & _
                           "&LoginType=" & _
                           SessionCompany.LoginType & _
                            "&StudentId=" & _
                            SessionCompany.StudentId & _
                            "&RoleId=" & SessionCompany.RoleId & _
                           "' class='menulinkSelected_wide'>" & _
                            "<img src='" & _
                            RelativeFolder & _
                              "images/menuarrow.gif' align='middle' border='0'/>" & _
                            "&nbsp;Organization</a></td>" & vbCr
                Else
                    ' Same link and image as the selected case, but with the plain menulink_wide
                    ' class.
                    sMenu = sMenu & "     <td><a href='" & _
                                 RelativeFolder & _
                                  "Organization/AdminOrganization.aspx?CompanyId=" & _
                                  SessionCompany.CompanyID & _
                                  "&LoginType=" & _
                                  SessionCompany.LoginType & _
                                   "&StudentId=" & _
                                   SessionCompany.StudentId & _
                                    "&RoleId=" & SessionCompany.RoleId & _
                                 "' class='menulink_wide'>" & _
                                   "<img src='" & _
                                    RelativeFolder & _
                                     "images/menuarrow.gif' align='middle' border='0'/>" & _
                                   "&nbsp;Organization</a></td>" & vbCr
                End If
            End If

            '-----------------------------------------------
            ' STUDENTS
            '-----------------------------------------------
            If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleStudents) = LCase("True")) Or _
               ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleStudents) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleStudents) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleStudents) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleStudents) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleStudents) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleStudents) = LCase("True")) Then
                ' Students item, gated by each login type's Students flag in the same way, and
                ' selected by the key "student".
                If LCase(sSub) = "student" Then
                    ' The student list link passes the session's department, section, group and
                    ' location ids as well as company, login type, student and role. This lets the
                    ' list page work within the user's own scope.
                    sMenu = sMenu & "     <td><a href='" & _
                                        RelativeFolder & _
                                         "StudentDetails/AdminStudentList.aspx?CompanyId=" & _
                                         SessionCompany.CompanyID & _
                                         "&LoginType=" & _
                                         SessionCompany.LoginType & _
                                         "&StudentId=" & _
                                         SessionCompany.StudentId & _
                                         "&DepartmentId=" & _
                                         SessionCompany.DepartmentId & _
                                         "&SectionId=" & _
                                         SessionCompany.SectionId & _
                                         "&GroupId=" & _
                                         SessionCompany.GroupId & _
                                         "&LocationId=" & _
                                         SessionCompany.LocationId & _
                                         "&RoleId=" & _
                                         SessionCompany.RoleId & _
                                          "' class='menulinkSelected'>" & _
                                              "<img src='" & _
                                            RelativeFolder & _
                                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                              "&nbsp;Students</a></td>" & vbCr
                Else
                    sMenu = sMenu & "     <td><a href='" & _
                                       RelativeFolder & _
                                        "StudentDetails/AdminStudentList.aspx?CompanyId=" & _
                                        SessionCompany.CompanyID & _
                                        "&LoginType=" & _
                                        SessionCompany.LoginType & _
                                        "&StudentId=" & _
                                        SessionCompany.StudentId & _
                                        "&DepartmentId=" & _
                                        SessionCompany.DepartmentId & _
                                        "&SectionId=" & _
                                        SessionCompany.SectionId & _
                                         "&GroupId=" & _
                                         SessionCompany.GroupId & _
                                         "&LocationId=" & _
                                         SessionCompany.LocationId & _
                                         "&RoleId=" & _
                                         SessionCompany.RoleId & _
                                         "' class='menulink'>" & _
                                            "<img src='" & _
                                                RelativeFolder & _
                                                    "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                "&nbsp;Students</a></td>" & vbCr
                End If
            End If


            '-----------------------------------------------
            ' RESOURCES
            '-----------------------------------------------
            If GlobalVariables.ContentMenuType = "Catalog" Then
                ' Resources appears only when ContentMenuType is exactly "Catalog", compared with
                ' case. The role check uses each login type's Resources flag.
                If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleResources) = LCase("True")) Or _
                    ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleResources) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleResources) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleResources) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleResources) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleResources) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleResources) = LCase("True")) Then

                    ' The selection key is "assets" even though the visible label is Resources.
                    If LCase(sSub) = "assets" Then
                        ' The Forward.aspx href has no RelativeFolder prefix, so it resolves
                        ' against the current page's folder, while the arrow image does use the
                        ' prefix. The Forward parameter holds the root-relative path of the page
                        ' to reach.
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Assets/AdminAssets.asp' class='menulinkSelected_wide'>" & _
                                           "<img src='" & _
                                            RelativeFolder & _
                                            "images/menuarrow.gif' align='middle' border='0'/>" & _
                                            "&nbsp;Resources</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Assets/AdminAssets.asp' class='menulink_wide'>" & _
                                         "<img src='" & _
                                        RelativeFolder & _
                                            "images/menuarrow.gif' align='middle' border='0'/>" & _
                                            "&nbsp;Resources</a></td>" & vbCr
                    End If
                End If
            End If
            '-----------------------------------------------
            ' CONTENT
            '-----------------------------------------------
            If GlobalVariables.ContentMenuType = "Content" Then
                ' In "Content" mode the Content item uses the Catalog role flags. The same
                ' permission controls Content here and Catalog in the other mode, so only one of
                ' them can ever appear.
                If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleCatalog) = LCase("True")) Or _
                    ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleCatalog) = LCase("True")) Then
                    ' The key "content" selects it. The link goes to Content.aspx under
                    ' RelativeFolder with the company, login type and role id.
                    If LCase(sSub) = "content" Then
                        sMenu = sMenu & "	<td><a href='" & _
                                           RelativeFolder & _
                                            "Content/Content.aspx?CompanyId=" & _
                                            SessionCompany.CompanyID & _
                                            "&LoginType=" & _
                                            SessionCompany.LoginType & _
                                            "&RoleId=" & _
                                            SessionCompany.RoleId & _
                                            "' class='menulinkSelected'>" & _
                                               "<img src='" & _
                                                RelativeFolder & _
                                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                "&nbsp;Content</a></td>" & vbCr
                    Else
                        ' Same link as the selected case, but with the plain menulink class.
                        sMenu = sMenu & "	<td><a href='" & _
                                            RelativeFolder & _
                                           "Content/Content.aspx?CompanyId=" & _
                                           SessionCompany.CompanyID & _
                                           "&LoginType=" & _
                                           SessionCompany.LoginType & _
                                           "&RoleId=" & _
                                            SessionCompany.RoleId & _
                                           "' class='menulink'>" & _
                                              "<img src='" & _
                                             RelativeFolder & _
                                                 "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                 "&nbsp;Content</a></td>" & vbCr
                    End If
                End If
            End If

            '-----------------------------------------------
            ' CATALOG
            '-----------------------------------------------
            If GlobalVariables.ContentMenuType = "Catalog" Then
                ' Catalog item for "Catalog" mode, gated by the same Catalog role flags as the
                ' Content item above.
                If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleCatalog) = LCase("True")) Or _
                    ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleCatalog) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleCatalog) = LCase("True")) Then
                    ' The key "catalog" selects it. The link goes through Forward.aspx to the
                    ' catalog page.
                    If LCase(sSub) = "catalog" Then
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Catalog/AdminCatalog.asp' class='menulinkSelected'>" & _
                                  "<img src='" & _
                                 RelativeFolder & _
                                    "images/menuarrow.gif' align='middle' border='0'/>" & _
                                    "&nbspCatalog</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Catalog/AdminCatalog.asp' class='menulink'>" & _
                                  "<img src='" & _
                                 RelativeFolder & _
                                    "images/menuarrow.gif' align='middle' border='0'/>" & _
                                    "&nbspCatalog</a></td>" & vbCr
                    End If
                End If
                '-----------------------------------------------
                ' CURRICULUM
                '-----------------------------------------------
                If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleCurriculum) = LCase("True")) Or _
                    ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleCurriculum) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleCurriculum) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleCurriculum) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleCurriculum) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleCurriculum) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleCurriculum) = LCase("True")) Then
                    ' This Curriculum block sits inside the Catalog-mode If, so Curriculum is
                    ' never shown in "Content" mode. It is gated by each login type's Curriculum
                    ' flag.
                    If LCase(sSub) = "curriculum" Then
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Curriculum/AdminCurriculum.asp' class='menulinkSelected_wide'>" & _
                                   "<img src='" & _
                                    RelativeFolder & _
                                        "images/menuarrow.gif' align='middle' border='0'/>" & _
                                        "&nbspCurriculum</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Curriculum/AdminCurriculum.asp' class='menulink_wide'>" & _
                                    "<img src='" & _
                                    RelativeFolder & _
                                        "images/menuarrow.gif' align='middle' border='0'/>" & _
                                        "&nbspCurriculum</a></td>" & vbCr
                    End If
                End If
            End If
            '-----------------------------------------------
            ' LIVE
            '-----------------------------------------------
            If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleLive) = LCase("True")) Or _
                ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleLive) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleLive) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleLive) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleLive) = LCase("True")) Then
                ' The Live role check has no fto or supervisor clause, so those login types never
                ' see Live. ClassroomConfigured is lower-cased and compared as text, so a Boolean
                ' True or the string "True" both pass.
                If LCase(SessionConfigure.ClassroomConfigured) = LCase("True") Then
                    ' The key "live" selects the link to the classroom month view.
                    If LCase(sSub) = "live" Then
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Live/AdminClassroomMonthViewB.asp' class='menulinkSelected'>" & _
                                     "<img src='" & _
                                    RelativeFolder & _
                                        "images/menuarrow.gif' align='middle' border='0'/>" & _
                                        "&nbsp;Live</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Live/AdminClassroomMonthViewB.asp' class='menulink'>" & _
                                     "<img src='" & _
                                     RelativeFolder & _
                                     "images/menuarrow.gif' align='middle' border='0'/>" & _
                                     "&nbsp;Live</a></td>" & vbCr
                    End If
                End If
            End If




            '-----------------------------------------------
            ' ENROLL
            '-----------------------------------------------
            If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleEnroll) = LCase("True")) Or _
                ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleEnroll) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleEnroll) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleEnroll) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleEnroll) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleEnroll) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleEnroll) = LCase("True")) Then
                ' Enroll is gated by each login type's Enroll flag and selected by "enroll". The
                ' forwarded path has its own query string, Sent=EnrollOption, inside the Forward
                ' value.
                If LCase(sSub) = "enroll" Then
                    sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Enroll/AdminEnroll.asp?Sent=EnrollOption' class='menulinkSelected'>" & _
                                  "<img src='" & _
                                    RelativeFolder & _
                                        "images/menuarrow.gif' align='middle' border='0'/>" & _
                                        "&nbsp;Enroll</a></td>" & vbCr
                Else
                    sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Enroll/AdminEnroll.asp?Sent=EnrollOption' class='menulink'>" & _
                                  "<img src='" & _
                                 RelativeFolder & _
                                    "images/menuarrow.gif' align='middle' border='0'/>" & _
                                    "&nbsp;Enroll</a></td>" & vbCr
                End If
            End If
            '-----------------------------------------------
            ' TRANSCRIPTS
            '-----------------------------------------------
            If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleTranscripts) = LCase("True")) Or _
                ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleTranscripts) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleTranscripts) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleTranscripts) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleTranscripts) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleTranscripts) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleTranscripts) = LCase("True")) Then
                ' Selected by the key "transcripts", but the visible label is Reports.
                If LCase(sSub) = "transcripts" Then
                    sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Transcripts/AdminTranscripts.asp' class='menulinkSelected'>" & _
                                  "<img src='" & _
                                RelativeFolder & _
                                     "images/menuarrow.gif' align='middle' border='0'/>" & _
                                    "&nbsp;Reports</a></td>" & vbCr
                Else
                    sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Transcripts/AdminTranscripts.asp' class='menulink'>" & _
                                  "<img src='" & _
                             RelativeFolder & _
                                     "images/menuarrow.gif' align='middle' border='0'/>" & _
                                    "&nbsp;Reports</a></td>" & vbCr
                End If

            End If
            '-----------------------------------------------
            ' FTO
            '-----------------------------------------------
            If SessionConfigure.FTOConfigured Then
                ' FTO needs the FTOConfigured switch as well as the login type's FTO flag. Without
                ' the switch, no login type sees the item.
                If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleFTO) = LCase("True")) Or _
                    ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleFTO) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleFTO) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleFTO) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleFTO) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleFTO) = LCase("True")) Or _
                    (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleFTO) = LCase("True")) Then
                    If LCase(sSub) = "fto" Then
                        ' Unlike most admin links, the FTO link also carries StudentIdPrimary from
                        ' the session, next to company, login type and role id.
                        sMenu = sMenu & "	<td><a href='" & _
                        RelativeFolder & _
                        "FTOAdmin/FTOMain.aspx?CompanyId=" & _
                            SessionCompany.CompanyID & _
                            "&LoginType=" & _
                            SessionCompany.LoginType & _
                            "&RoleId=" & _
                            SessionCompany.RoleId & _
                            "&StudentIdPrimary=" & _
                            SessionCompany.StudentIdPrimary & _
                            "' class='menulinkSelected'>" & _
                                 "<img src='" & _
                                RelativeFolder & _
                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                 "&nbsp;FTO</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='" & _
                        RelativeFolder & _
                        "FTOAdmin/FTOMain.aspx?CompanyId=" & _
                            SessionCompany.CompanyID & _
                            "&LoginType=" & _
                             SessionCompany.LoginType & _
                             "&RoleId=" & _
                            SessionCompany.RoleId & _
                            "&StudentIdPrimary=" & _
                            SessionCompany.StudentIdPrimary & _
                            "' class='menulink'>" & _
                                "<img src='" & _
                                RelativeFolder & _
                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                "&nbsp;FTO</a></td>" & vbCr
                    End If

                End If
            End If

            '-----------------------------------------------
            ' ANALYSIS only ADMIN can view Analysis
            '-----------------------------------------------
            If LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleAnalysis) = LCase("True") Then
                ' Analysis is limited to the admin login type with RoleAnalysis "True", and also
                ' needs the dashboard configuration switch. The key "dashboard" selects it.
                If SessionConfigure.DashboardConfigured Then
                    If LCase(sSub) = "dashboard" Then
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Analysis/AdmindashBoard.asp' class='menulinkSelected'>" & _
                                              "<img src='" & _
                                            RelativeFolder & _
                                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                "&nbsp;Analysis</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Analysis/AdmindashBoard.asp' class='menulink'>" & _
                                              "<img src='" & _
                                          RelativeFolder & _
                                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                "&nbsp;Analysis</a></td>" & vbCr
                    End If
                End If
            End If
            '-----------------------------------------------
            ' SETUP currently only admin
            '-----------------------------------------------
            If LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleSetup) = LCase("True") Then
                ' Setup is also admin-only. "DOT_NET" links to the .aspx setup page under
                ' RelativeFolder, and "ASP" forwards to the classic page. Any other SetupMenuType
                ' value, including a different letter case, writes no Setup item.
                If GlobalVariables.SetupMenuType = "DOT_NET" Then
                    If LCase(sSub) = "setup" Then
                        sMenu = sMenu & "     <td><a href='" & _
                                               RelativeFolder & _
                                                "Setup/AdminSetup.aspx?CompanyId=" & _
                                                SessionCompany.CompanyID & _
                                                "&LoginType=" & _
                                                SessionCompany.LoginType & _
                                                "&StudentId=" & _
                                                SessionCompany.StudentId & _
                                                "&RoleId=" & _
                                                SessionCompany.RoleId & _
                                                "' class='menulinkSelected_wide'>" & _
                                                   "<img src='" & _
                                                    RelativeFolder & _
                                                    "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                     "&nbsp;Setup</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "     <td><a href='" & _
                                              RelativeFolder & _
                                                "Setup/AdminSetup.aspx?CompanyId=" & _
                                                SessionCompany.CompanyID & _
                                                "&LoginType=" & _
                                                SessionCompany.LoginType & _
                                                "&StudentId=" & _
                                                SessionCompany.StudentId & _
                                                "&RoleId=" & _
                                                SessionCompany.RoleId & _
                                                "' class='menulink_wide'>" & _
                                                     "<img src='" & _
                                                    RelativeFolder & _
                                                     "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                    "&nbsp;Setup</a></td>" & vbCr
                    End If
                ElseIf GlobalVariables.SetupMenuType = "ASP" Then
                    ' The ASP setup link goes through Forward.aspx and uses the normal-width
                    ' classes, while the DOT_NET link uses the _wide classes.
                    If LCase(sSub) = "setup" Then
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Setup/AdminSetup.asp' class='menulinkSelected'>" & _
                                          "<img src='" & _
                                            RelativeFolder & _
                                            "images/menuarrow.gif' align='middle' border='0'/>" & _
                                            "&nbsp;Setup</a></td>" & vbCr
                    Else
                        sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/Setup/AdminSetup.asp' class='menulink'>" & _
                                                "<img src='" & _
                                            RelativeFolder & _
                                                "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                "&nbsp;Setup</a></td>" & vbCr
                    End If
                End If
            End If
            '-----------------------------------------------
            ' CREATE
            '-----------------------------------------------
            If (LCase(SessionCompany.LoginType) = "admin" And LCase(SessionAdminRole.RoleCreate) = LCase("True")) Or _
                ((LCase(SessionCompany.LoginType) = "dept" Or LCase(SessionCompany.LoginType) = "department") And LCase(SessionDepartmentRole.DeptRoleCreate) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "section" And LCase(SessionSectionRole.SectionRoleCreate) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "group" And LCase(SessionGroupRole.GroupRoleCreate) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "instructor" And LCase(SessionInstructorRole.InstRoleCreate) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "fto" And LCase(SessionFTORole.FTORoleCreate) = LCase("True")) Or _
                (LCase(SessionCompany.LoginType) = "supervisor" And LCase(SessionSupervisorRole.SupRoleCreate) = LCase("True")) Then
                ' Create is gated by each login type's Create flag and selected by the key
                ' "create". The link goes to Create2/Main.aspx under RelativeFolder.
                If LCase(sSub) = "create" Then
                    sMenu = sMenu & "     <td><a href='" & _
                                            RelativeFolder & _
                                                "Create2/Main.aspx?CompanyId=" & _
                                                SessionCompany.CompanyID & _
                                                "&LoginType=" & _
                                                SessionCompany.LoginType & _
                                                "&StudentId=" & _
                                                SessionCompany.StudentId & _
                                                "&RoleId=" & _
                                                SessionCompany.RoleId & _
                                                "' class='menulinkSelected'>" & _
                                                 "<img src='" & _
                                                RelativeFolder & _
                                                 "images/menuarrow.gif' align='middle' border='0'/>" & _
                                                 "&nbsp;Create</a></td>" & vbCr
                Else
                    sMenu = sMenu & "     <td><a href='" & _
                                             RelativeFolder & _
                                                "Create2/Main.aspx?CompanyId=" & _
                                                SessionCompany.CompanyID & _
                                                "&LoginType=" & _
                                                SessionCompany.LoginType & _
                                                "&StudentId=" & _
                                                SessionCompany.StudentId & _
                                                "&RoleId=" & _
                                                SessionCompany.RoleId & _
                                               "' class='menulink'>" & _
                                                    "<img src='" & _
                                                    RelativeFolder & _
                                                    "images/menuarrow.gif' align='middle' border='0'/>" & _
                                               "&nbsp;Create</a></td>" & vbCr
                End If
            End If

            ' Logout is written for every non-student login, always last and never in the selected
            ' style.
            sMenu = sMenu & "	<td><a href='Forward.aspx?Forward=/logout.asp' class='menulink'>" & _
                                              "<img src='" & _
                                              RelativeFolder & _
                                              "images/menuarrow.gif' align='middle' border='0'/>" & _
                                              "&nbsp;Logout</a></td>" & vbCr
            ' Ends the menu row that holds all the admin items.
            sMenu = sMenu & "	</tr>" & vbCr
        End If
        ' Returns whichever branch's markup was built. If sSub matches no key, every item keeps
        ' its normal style.
        Return sMenu
    End Function

    ''' <summary>
    ''' Builds the row of role tabs shown in the banner. For each role linked to StudentIdPrimary in
    ''' this company, it writes one tab whose link depends on the role's RoleDefault category and on
    ''' ContentMenuType. The tab whose role id text equals RoleId gets the ActiveLink class. If
    ''' there is no primary id, or no roles come back, only a Help tab is written, and only when
    ''' bhelp is True.
    ''' </summary>
    Function DisplayRolesTabsV1(ByVal bhelp As Boolean, ByVal sPageWidth As String, ByVal sPageTitle As String, ByVal CompanyId As Integer, ByVal StudentIdPrimary As String, ByVal RoleId As String) As String
        Dim sMenu As String = String.Empty
        Dim MySQL As String
        Dim cn As SqlConnection
        Dim cnMonth As SqlConnection
        Dim strConnection As String
        Dim cmd As SqlCommand
        Dim cmdMonth As SqlCommand
        Dim dr As SqlDataReader

        Dim myConnect As Connection
        Dim sDepartmentLabel As String = String.Empty
        Dim sGroupLabel As String = String.Empty
        ' firstTime stays True until at least one role row is read. It is then used as the "no
        ' roles" test, not as a loop counter.
        Dim firstTime As Boolean = True
        Dim sSectionLabel As String = String.Empty
        ' The three lists run in step: index i in each one holds the id, encoded name and default
        ' category of the same role row.
        Dim myRoleArray As New ArrayList
        Dim myRoleArrayName As New ArrayList
        Dim myRoleArrayDefault As New ArrayList
        myConnect = New Connection
        cn = Nothing
        cnMonth = Nothing
        cmd = Nothing
        cmdMonth = Nothing
        firstTime = True

        sMenu = sMenu & vbCrLf
        sMenu = sMenu & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sMenu = sMenu & "	<!-- ''''''''''''''''''''''''''''''''Tabs'''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sMenu = sMenu & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sMenu = sMenu & "	<tr><td>" & vbCrLf
        '-----------------------------------------------------------------
        If StudentIdPrimary <> String.Empty Then
            ' Joins students to their role links and to the roles table. This gives each role's
            ' id, RoleDefault category and display name for the given student in the given
            ' company.
            MySQL = "SELECT tblStudentRoles.RoleId, tblStudent.StudentId, tblRoles.RoleDefault, tblRoles.RoleName "
            MySQL = MySQL & "FROM tblStudent "
            MySQL = MySQL & "INNER JOIN tblStudentRoles "
            MySQL = MySQL & "On tblStudent.StudentIdPrimary = tblStudentRoles.StudentIdPrimary "
            MySQL = MySQL & "INNER JOIN tblRoles "
            MySQL = MySQL & "ON tblStudentRoles.RoleId = tblRoles.RoleId "
            MySQL = MySQL & " Where tblStudent.StudentIdPrimary = @StudentIdPrimary "
            MySQL = MySQL & " AND tblStudent.CompanyId = @Companyid "

            strConnection = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
            '---------
            '---------
            cn = New SqlConnection(strConnection)
            ' The connection is opened before the Try. If Open throws, nothing is left open and
            ' the Finally block is not needed.
            cn.Open()
            Try
            cmd = New SqlCommand(MySQL, cn)
            ' Both values are sent as parameters. Their names without @ still match
            ' @StudentIdPrimary and @Companyid in the query text.
            cmd.Parameters.AddWithValue("StudentIdPrimary", StudentIdPrimary)
            cmd.Parameters.AddWithValue("Companyid", CompanyId)
            dr = cmd.ExecuteReader()
            firstTime = True

            ' The query has no ORDER BY, so tab order follows whatever order the server returns.
            ' Each row adds one entry to each of the three lists.
            While dr.Read()
                myRoleArray.Add(dr("RoleId"))
                ' Only the role name is HTML-encoded, because it is written into both the li id
                ' and the link text. Ids and defaults are kept as their raw database values.
                myRoleArrayName.Add(HttpUtility.HtmlEncode(Convert.ToString(dr("RoleName"))))
                myRoleArrayDefault.Add(dr("RoleDefault"))
                firstTime = False
            End While

            Finally
                ' The reader is closed before the connection, even if a read fails. dr is Nothing
                ' when ExecuteReader threw, so the check avoids a second exception.
                If dr IsNot Nothing Then dr.Close()
                dr = Nothing
                cn.Close()
            End Try
            cn = Nothing
        End If
        ' This runs when no query was made or the query returned no rows. It writes a nav list
        ' with only the Help item, or an empty list when bhelp is False.
        If firstTime = True Then
            sMenu = sMenu & "	<div id='menu'>" & vbCrLf
            sMenu = sMenu & "	<ul id='nav'>" & vbCrLf
            If bhelp = True Then
                sMenu = sMenu & "		<li id='cont'><a href='javascript:helpWin()'>Help</a></li>" & vbCrLf
            End If
            sMenu = sMenu & "	</ul>" & vbCrLf
            sMenu = sMenu & "	</div>" & vbCrLf
            sMenu = sMenu & "	</td></tr>" & vbCrLf
            '-----------------------------------------------------------------
        Else
            sMenu = sMenu & "	<div id='menu'>" & vbCrLf
            sMenu = sMenu & "	<ul id='nav'>" & vbCrLf
            ' When the user has any role, a Student tab linking to the student view always comes
            ' first.
            sMenu = sMenu & "		<li id='home'><a href='../Students/StudentView.asp?LoginAs=Student'>Student</a></li>" & vbCrLf
            ' The department, section and group tabs show these company labels, not the role
            ' names. Two department roles would therefore both show the same label text.
            sDepartmentLabel = HttpUtility.HtmlEncode(SessionCompany.DepartmentLabel)
            sSectionLabel = HttpUtility.HtmlEncode(SessionCompany.SectionLabel)
            sGroupLabel = HttpUtility.HtmlEncode(SessionCompany.GroupLabel)
            '-----------------------------------------------------------------
            ' Content
            '-----------------------------------------------------------------
            If GlobalVariables.ContentMenuType = "Content" Then
                ' Each role is checked against every category in turn. A RoleDefault that matches
                ' none of them writes no tab, and the lower-case comparison makes the category
                ' text case-insensitive.
                For i As Integer = 0 To myRoleArrayName.Count - 1
                    ' Both "administrator" and "admin" count as the admin category.
                    If LCase(myRoleArrayDefault(i)) = "administrator" Or LCase(myRoleArrayDefault(i)) = LCase("admin") Then
                        '-----------------------------------------------
                        ' Admin
                        '-----------------------------------------------
                        If myRoleArray(i).ToString = RoleId Then
                            ' In Content mode the ActiveLink class goes on the anchor. RoleId is
                            ' compared as text with the role id's ToString, so "7" matches a role
                            ' id of 7 but " 7" does not. Only the admin tab link carries
                            ' CompanyId.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' ><a class = 'ActiveLink' href='../Content/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=Admin&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=Admin&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' FTO
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = LCase("FTO") Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' FTO tabs link to Content.aspx with LoginType fto and the role's id.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' ><a class = 'ActiveLink' href='../Content/Content.aspx?LoginType=fto&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?LoginType=FTO&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' Supervisor
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "supervisor" Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Supervisor tabs work the same way, with LoginType Supervisor.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' ><a class = 'ActiveLink' href='../Content/Content.aspx?LoginType=Supervisor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?LoginType=Supervisor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' Instructor
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "instructor" Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Instructor tabs work the same way, with LoginType Instructor.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a  class = 'ActiveLink' href='../Content/Content.aspx?LoginType=Instructor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?LoginType=Instructor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' Department, Section, Group
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "department" Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Department tabs use the role name only as the li id. The visible
                            ' text is the encoded department label from the session.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' ><a  class = 'ActiveLink' href='../Content/Content.aspx?LoginType=Department&RoleId=" & myRoleArray(i) & "'>" & sDepartmentLabel & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?LoginType=Department&RoleId=" & myRoleArray(i) & "'>" & sDepartmentLabel & "</a></li>" & vbCrLf
                        End If
                    End If
                    If LCase(myRoleArrayDefault(i)) = "section" Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Section tab, built like the department tab but with the section
                            ' label and LoginType Section.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' ><a class = 'ActiveLink' href='../Content/Content.aspx?LoginType=Section&RoleId=" & myRoleArray(i) & "'>" & sSectionLabel & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?LoginType=Section&RoleId=" & myRoleArray(i) & "'>" & sSectionLabel & "</a></li>" & vbCrLf
                        End If
                    End If
                    If LCase(myRoleArrayDefault(i)) = "group" Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Group tab, built like the department tab but with the group label
                            ' and LoginType Group.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' ><a class = 'ActiveLink' href='../Content/Content.aspx?LoginType=Group&RoleId=" & myRoleArray(i) & "'>" & sGroupLabel & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Content/Content.aspx?LoginType=Group&RoleId=" & myRoleArray(i) & "'>" & sGroupLabel & "</a></li>" & vbCrLf
                        End If
                    End If
                Next
                '-----------------------------------------------------------------
                ' Catalog
                '-----------------------------------------------------------------
            ElseIf GlobalVariables.ContentMenuType = "Catalog" Then
                ' In Catalog mode the same categories link to AdminCatalog.asp instead, always
                ' with CompanyId, and pass the category in LoginAs rather than LoginType. If
                ' ContentMenuType is neither value, only the Student and Help tabs appear.
                For i As Integer = 0 To myRoleArrayName.Count - 1
                    '-----------------------------------------------
                    ' Admin
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "administrator" Or LCase(myRoleArrayDefault(i)) = LCase("admin") Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Here ActiveLink is put on the li element rather than on the anchor,
                            ' so styles for the two modes must target different elements.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' class = 'ActiveLink'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Admin&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Admin&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' FTO
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = LCase("FTO") Then
                        If myRoleArray(i).ToString = RoleId Then
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' class = 'ActiveLink'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=fto&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=FTO&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' Supervisor
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "supervisor" Then
                        If myRoleArray(i).ToString = RoleId Then
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' class = 'ActiveLink'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Supervisor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Supervisor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' Instructor
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "instructor" Then
                        If myRoleArray(i).ToString = RoleId Then
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' class = 'ActiveLink' ><a  href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Instructor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Instructor&RoleId=" & myRoleArray(i) & "'>" & myRoleArrayName(i) & "</a></li>" & vbCrLf
                        End If
                    End If
                    '-----------------------------------------------
                    ' Department, Section, Group
                    '-----------------------------------------------
                    If LCase(myRoleArrayDefault(i)) = "department" Then
                        If myRoleArray(i).ToString = RoleId Then
                            ' Department, section and group tabs in Catalog mode also show the
                            ' session labels instead of role names.
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'  class = 'ActiveLink'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Department&RoleId=" & myRoleArray(i) & "'>" & sDepartmentLabel & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Department&RoleId=" & myRoleArray(i) & "'>" & sDepartmentLabel & "</a></li>" & vbCrLf
                        End If
                    End If
                    If LCase(myRoleArrayDefault(i)) = "section" Then
                        If myRoleArray(i).ToString = RoleId Then
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' class = 'ActiveLink'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Section&RoleId=" & myRoleArray(i) & "'>" & sSectionLabel & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Section&RoleId=" & myRoleArray(i) & "'>" & sSectionLabel & "</a></li>" & vbCrLf
                        End If
                    End If
                    If LCase(myRoleArrayDefault(i)) = "group" Then
                        If myRoleArray(i).ToString = RoleId Then
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "' class = 'ActiveLink'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Group&RoleId=" & myRoleArray(i) & "'>" & sGroupLabel & "</a></li>" & vbCrLf
                        Else
                            sMenu = sMenu & "		<li id='" & myRoleArrayName(i) & "'><a href='../Catalog/AdminCatalog.asp?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Group&RoleId=" & myRoleArray(i) & "'>" & sGroupLabel & "</a></li>" & vbCrLf
                        End If
                    End If


                Next
            End If
            '-----------------------------------------------------------------
            If bhelp = True Then
                ' Help is the last tab when requested. Its link calls a helpWin function that the
                ' page itself must provide.
                sMenu = sMenu & "		<li id='help'><a href='javascript:helpWin()'>Help</a></li>" & vbCrLf
            End If
            sMenu = sMenu & "	</ul>" & vbCrLf
            sMenu = sMenu & "	</div>" & vbCrLf
            ' Closes the tab list, its div, and the cell and row opened at the start of the
            ' method.
            sMenu = sMenu & "	</td></tr>" & vbCrLf
        End If
        sMenu = sMenu & vbCrLf
        sMenu = sMenu & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        ' In both branches the result is one table row, ready to sit inside the banner table that
        ' WriteHeaderV1 opened.
        Return sMenu
    End Function

    ''' <summary>
    ''' Builds the banner title row from the company theme. With a title image, the cell is 110
    ''' pixels high and uses Top_banner.jpg under CompanyURL as its background. Without one, the
    ''' cell is 80 pixels high with only a colour. An empty theme background colour falls back to
    ''' #99CC00. The title text is wrapped in a link only when the theme has a title URL.
    ''' </summary>
    Function DisplayTitleAdminV1(ByVal bhelp As Boolean, ByVal sPageWidth As String, ByVal sPageTitle As String, ByVal CompanyId As Integer, ByVal StudentIdPrimary As String) As String
        Dim sMenu As String = String.Empty
        Dim myRoleDefaultArray As New ArrayList
        Dim myRoleArray As New ArrayList
        Dim myRoleArrayName As New ArrayList
        Dim sStudentID As String
        Dim bStudentExists As Boolean
        sStudentID = String.Empty
        '----------------
        sMenu = sMenu & vbCrLf
        sMenu = sMenu & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sMenu = sMenu & "	<!-- ''''''''''''''''''''''''''''''''Title''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sMenu = sMenu & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        ' The page title is HTML-encoded and written inside the banner markup returned by this
        ' method.
        sMenu = sMenu & "	<title>" & HttpUtility.HtmlEncode(sPageTitle) & "</title>" & vbCrLf
        sMenu = sMenu & "	<tr><td>" & vbCrLf
        sMenu = sMenu & "	<table cellpadding = '0' cellspacing = '0' border = '0'>" & vbCrLf
        '-----------------------------------------------------------------
        Dim sImageFileName As String = "Top_banner.jpg"
        '----------------
        If SessionCompanyTheme.TitleHasImage = "True" Then
            If Not SessionCompanyTheme.TitleImageBackColor = "" Then
                ' The background path is CompanyURL, a slash and the fixed file name. For example,
                ' a CompanyURL of "/acme" gives "/acme/Top_banner.jpg".
                sMenu = sMenu & "	<tr><td width='" & sPageWidth & "' height= '110' background='" & SessionCompany.CompanyURL & "/" & sImageFileName & "' bgcolor='" & SessionCompanyTheme.TitleImageBackColor & "' valign = 'bottom'>" & vbCrLf
            Else
                sMenu = sMenu & "	<tr><td width='" & sPageWidth & "' height= '110' background='" & SessionCompany.CompanyURL & "/" & sImageFileName & "' bgcolor='#99CC00' valign = 'bottom'>" & vbCrLf
            End If
            If Not SessionCompanyTheme.TitleTextURL = "" Then
                ' The check uses SessionCompanyTheme.TitleTextURL, but the href comes from
                ' Session("TitleTextURL"). Both must be set together for the link to point where
                ' the theme expects.
                sMenu = sMenu & "	<a href='" & Session("TitleTextURL") & "'>" & vbCrLf
                sMenu = sMenu & "	<font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
                sMenu = sMenu & "	</a>" & vbCrLf
            Else
                sMenu = sMenu & "	<font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
            End If
            sMenu = sMenu & "	</td></tr>" & vbCrLf
        Else
            If Not SessionCompanyTheme.TitleImageBackColor = "" Then
                ' Without an image the cell is only a coloured block, 80 pixels high, with the
                ' title text aligned to the bottom.
                sMenu = sMenu & "	<tr><td width ='" & sPageWidth & "' height = '80' bgcolor = '" & SessionCompanyTheme.TitleImageBackColor & "' valign = 'bottom'>" & vbCrLf
            Else
                sMenu = sMenu & "	<tr><td width ='" & sPageWidth & "' height = '80' bgcolor = '#99CC00' valign = 'bottom'>" & vbCrLf
            End If
            If Not SessionCompanyTheme.TitleTextURL = "" Then
                ' Same link rule as the image branch: the theme property decides whether a link is
                ' written, and the session entry gives its target.
                sMenu = sMenu & "	<a href='" & Session("TitleTextURL") & "'>" & vbCrLf
                sMenu = sMenu & "	<font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
                sMenu = sMenu & "	</a>" & vbCrLf
            Else
                sMenu = sMenu & "	<font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
            End If
            sMenu = sMenu & "	</td></tr>" & vbCrLf
        End If
        '----------------
        sMenu = sMenu & "	</table>" & vbCrLf
        sMenu = sMenu & "	</td></tr>" & vbCrLf
        sMenu = sMenu & vbCrLf
        sMenu = sMenu & "	<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        Return sMenu
    End Function

    ''' <summary>
    ''' Decides, from whether AdminVideo.asp exists in the current page's folder, if the content
    ''' area starts with a video icon link. The returned string always opens a row and cell and
    ''' leaves both open.
    ''' </summary>
    Function AddName(ByVal Text, ByVal frmAppearInnerTableWidthSub, ByVal sVideoFileName) As String
        Dim MyFSO, sPath
        Dim sMenu

        ' Late binding to the COM FileSystemObject needs that component registered on the server.
        ' If it cannot be created, this call throws.
        MyFSO = CreateObject("Scripting.FileSystemObject")
        ' MapPath with a plain file name resolves against the folder of the current request. The
        ' check therefore looks for the file next to whichever page is rendering.
        sPath = Server.MapPath("AdminVideo.asp") '  Checking this file to see if a DEMO Video has been loaded
        If MyFSO.FileExists(sPath) = True Then
            ' When the file exists, the cell spans 20 columns, is right-aligned and holds a small
            ' video image that links to AdminVideo.asp.
            sMenu = "	<tr><td colspan = '20' align = 'right'><a href='AdminVideo.asp'><img src='../images/Video_small.png' align='middle' border='0'/></a>" & vbCrLf
        Else
            ' When the file is missing, the row and cell are opened empty, so the markup that
            ' follows has the same nesting either way.
            sMenu = "	<tr><td>" & vbCrLf
        End If
        ' Clears the reference to the COM object before returning.
        MyFSO = Nothing
        Return sMenu
    End Function
#End Region




End Class
