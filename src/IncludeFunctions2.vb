' Builds the HTML for an admin page header as strings: a title banner, a row of role tabs and a
' menu of section links, all read from session-held company, theme and role settings.
' WriteHeaderV2 is the entry point. It writes the outer and banner tables, then appends the result
' of DisplayTitleAdminV2 for the tabs and DisplayAdminMenuV2 for the menu. It ends by opening
' content tables that the page must close after its body. The connection and command fields are
' shared by each call on one instance, while PermissionExists and GetValue open their own
' connection per call.
Imports Microsoft.VisualBasic
Imports System.Web.UI.Page
Imports System.Data.SqlClient

Public Class IncludeFunctions2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Read once when the instance is built; if the AdminDBConnectionString entry is missing from
    ''' configuration, ConnectionStrings returns Nothing and building the instance fails.
    ''' </summary>
    Private strConnection As String = System.Configuration.ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
    ''' <summary>
    ''' One connection and one command per instance, reused by every call to DisplayTitleAdminV2, so
    ''' that method must open and close the connection within each call.
    ''' </summary>
    Private cn1 As New SqlConnection(strConnection)
    ''' <summary>
    ''' Typed as Object, so commandtext, Parameters and ExecuteReader on it are resolved late, at
    ''' run time.
    ''' </summary>
    Private cmd1 As Object = cn1.CreateCommand
    ''' <summary>
    ''' Holds the reader from the latest role query; it keeps the last reader across calls until the
    ''' next query replaces it.
    ''' </summary>
    Private dr1 As SqlDataReader

    ''' <summary>
    ''' Returns the opening of a table row. If AdminVideo.asp exists in the same folder as the
    ''' current request, the row starts with a right-aligned cell holding a video icon linked to
    ''' that page; otherwise it starts with a bare cell.
    ''' </summary>
    Function AddName(ByVal Text As Object, ByVal frmAppearInnerTableWidthSub As Object, ByVal sVideoFileName As Object) As String

        Dim fso As Object
        ' Late-bound COM FileSystemObject, used only for its FileExists check.
        fso = CreateObject("Scripting.FileSystemObject")

        Dim fileSpec As Object
        ' MapPath resolves the bare file name against the virtual folder of the current request,
        ' so the result depends on which page calls this.
        fileSpec = Server.MapPath("AdminVideo.asp")

        Dim flag As String

        If (fso.FileExists(fileSpec)) Then
            flag = "	<tr><td colspan = '20' align = 'right'><a href='AdminVideo.asp'><img src='../images/Video_small.png' align='middle' border='0'/></a>" + vbCrLf
        Else
            flag = "	<tr><td>" + vbCrLf
        End If

        fso = Nothing

        Return flag
    End Function

    ''' <summary>
    ''' Returns the header markup and leaves the table, div and cell for the page body open. Tab
    ''' roles are looked up with SessionCompany's StudentIdPrimary and CompanyID, and the RoleId
    ''' argument marks the active tab. The menu highlights the entry named by MenuName.
    ''' </summary>
    Function WriteHeaderV2(ByVal MenuName As String, ByRef frmPageWidth As Short, ByRef frmPageHeight As Short, ByRef frmAppearInnerTableWidthSub As String, ByRef frmAppearMenuBgColorSub As String, ByVal frmPrinter As String, ByRef frmPageTitle As String, ByVal PrinterFriendly As String, ByVal StudentIdPrimary As String, ByVal RoleId As String, Optional ByVal RelativeFolder As String = "../", Optional ByVal ChoiceOfMenu As String = "Content") As String

        Dim fso As Object
        fso = CreateObject("Scripting.FileSystemObject")

        Dim fileSpec As String
        fileSpec = Server.MapPath("AdminVideo.asp")


        Dim sHTML As String = Nothing

        ' frmPageWidth is a Short concatenated as text, so a width of 800 becomes width='800'; the
        ' same value sizes the banner table and its cells.
        sHTML = "    <table cellspacing='0' cellpadding='0' align='center' width='" & frmPageWidth & "' bgcolor='ffffff' border='0'>" & vbCrLf
        sHTML = sHTML & "    <tr><td>" & vbCrLf
        sHTML = sHTML & vbCrLf
        sHTML = sHTML & "    <!-- ''''''''''''''''''''''''''Image and Tabs'''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sHTML = sHTML & vbCrLf
        ' The theme back colour is inserted without quotes around the attribute value.
        sHTML = sHTML & "        <table width='" & frmPageWidth & "' height = '100' bgcolor = " & SessionCompanyTheme.TitleImageBackColor & " border = '0' cellpadding = '0' cellspacing = '0'>" & vbCrLf


        ' The title is HTML-encoded so characters such as & or < in the page title cannot break
        ' the markup; for example "A & B" becomes "A &amp; B".
        sHTML = sHTML & "        <title>" & System.Web.HttpUtility.HtmlEncode(frmPageTitle) & "</title>" & vbCrLf
        sHTML = sHTML & vbCrLf
        sHTML = sHTML & "        <!-- ''''''''''''''''''''''''''''''''Image'''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sHTML = sHTML & vbCrLf
        sHTML = sHTML & "        <tr><td>" & vbCrLf
        sHTML = sHTML & "        <table cellpadding = '0' cellspacing = '0' border = '0' width = '100%'>" & vbCrLf
        ' The theme flag is compared as the text "True". With an image, the banner is a 110-pixel
        ' cell whose background is Top_banner.jpg under the company URL. Without one, it is an
        ' 80-pixel plain coloured cell.
        If SessionCompanyTheme.TitleHasImage = "True" Then
            ' An empty theme back colour falls back to #99CC00.
            If Not SessionCompanyTheme.TitleImageBackColor = "" Then
                sHTML = sHTML & "            <tr><td width='" & frmPageWidth & "' height= '110' background='" & SessionCompany.CompanyURL & "/Top_banner.jpg' bgcolor='" & SessionCompanyTheme.TitleImageBackColor & "' valign = 'bottom'>" & vbCrLf
            Else
                sHTML = sHTML & "            <tr><td width='" & frmPageWidth & "' height= '110' background='" & SessionCompany.CompanyURL & "/Top_banner.jpg' bgcolor='#99CC00' valign = 'bottom'>" & vbCrLf
            End If
            ' The title text is wrapped in a link only when the theme's TitleTextURL is set; the
            ' href itself is read from the session entry TitleTextURL.
            If Not SessionCompanyTheme.TitleTextURL = "" Then
                sHTML += "                <a href='" & Session("TitleTextURL") & "'>" & vbCrLf
                sHTML = sHTML & "                <font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
                sHTML += "                </a>" & vbCrLf
            Else
                sHTML = sHTML & "                <font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
            End If
            sHTML = sHTML & "            </td></tr>" & vbCrLf
        Else

            ' Same colour fallback and link choice as the image branch, at 80 pixels tall and
            ' without the banner background.
            If Not SessionCompanyTheme.TitleImageBackColor = "" Then
                sHTML = sHTML & "                <tr><td width ='" & frmPageWidth & "' height = '80' bgcolor = '" & SessionCompanyTheme.TitleImageBackColor & "' valign = 'bottom'>" & vbCrLf
            Else
                sHTML = sHTML & "                <tr><td width ='" & frmPageWidth & "' height = '80' bgcolor = '#99CC00' valign = 'bottom'>" & vbCrLf
            End If
            If Not SessionCompanyTheme.TitleTextURL = "" Then
                sHTML += "                <a href='" & Session("TitleTextURL") & "'>" & vbCrLf
                sHTML = sHTML & "                <font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
                sHTML += "                </a>" & vbCrLf
            Else
                sHTML = sHTML & "                <font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & SessionCompanyTheme.TitleText & "</b></font>" & vbCrLf
            End If
            sHTML = sHTML & "            </td></tr>" & vbCrLf
        End If
        sHTML = sHTML & "        </table>" & vbCrLf
        sHTML = sHTML & "        </td></tr>" & vbCrLf
        sHTML = sHTML & vbCrLf
        sHTML = sHTML & vbCrLf
        '''''''''''''' Tabs ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        sHTML = sHTML & DisplayTitleAdminV2(True, frmPageWidth, frmPageTitle, SessionCompany.CompanyID, SessionCompany.StudentIdPrimary, RoleId)
        ' Closes the banner table opened above and its enclosing cell before the menu section
        ' starts.
        sHTML = sHTML & "    </table> " & vbCrLf
        sHTML = sHTML & "    </td></tr>" & vbCrLf
        sHTML = sHTML & vbCrLf
        sHTML = sHTML & "        <!-- ''''''''''''''''''''''''''''''''Menu'''''''''''''''''''''''''''''''''''''' -->" & vbCrLf
        sHTML = sHTML & vbCrLf
        sHTML = sHTML & "    <tr><td>" & vbCrLf
        sHTML = sHTML & "    <table align='left' height='100%' cellpadding = '0' cellspacing = '0' border = '0' width = '100%'>" & vbCrLf
        sHTML = sHTML & "    <tr valign = 'top'>" & vbCrLf
        sHTML = sHTML & "	<td>" & vbCrLf

        ' The Menu_Back table is opened here, and DisplayAdminMenuV2 fills it starting with its
        ' own row and cell.
        sHTML = sHTML & "	<table class = 'Menu_Back'  align = 'left' border = '0' cellspacing = '1' cellpadding = '1' width = '100%'>" & vbCrLf
        sHTML = sHTML & DisplayAdminMenuV2(MenuName, frmPageWidth, SessionCompany.CompanyID, SessionCompany.StudentId, RelativeFolder, "Content")
        ' The content table width comes from frmAppearInnerTableWidthSub as given, for example
        ' '100%' or '760'; these lines end with vbCr only.
        sHTML = sHTML & "	<table width = '" & frmAppearInnerTableWidthSub & "' border='0' cellpadding = '0' cellspacing = '0' align = 'center'>" & vbCr

        sHTML = sHTML & "	<tr><td valign = 'top' align='center'>" & vbCr
        ' The Contemp div, table, row and cell opened here are not closed in this method, so the
        ' page body goes inside this cell and the matching closing tags must follow it.
        sHTML = sHTML & "	<div id = 'Contemp'>" & vbCr
        sHTML = sHTML & "	<table width = '100%' align = 'right' border = '0'>" & vbCr
        sHTML = sHTML & "	<tr><td valign = 'top' align='left'>" & vbCr

        fso = Nothing
        ' The result is returned by assigning to the function name.
        WriteHeaderV2 = sHTML

    End Function


    ''' <summary>
    ''' Returns a tab list as li items. Without a student key, or when the query finds no roles, the
    ''' list holds only a Help item. Otherwise it holds a Student home link, one tab per role whose
    ''' RoleDefault is administrator, fto, supervisor or instructor, then Help.
    ''' </summary>
    Function DisplayTitleAdminV2(ByVal bHelp As Boolean, ByVal sPageWidth As String, ByVal sPageTitle As String, ByVal sCompanyid As String, ByVal sStudentIdPrimary As String, ByVal sUserRoleid As String) As String
        ' These three lists are filled together from each row, so the same index refers to one
        ' role row.
        Dim RoleId As New ArrayList
        Dim RoleName As New ArrayList
        Dim RoleDefault As New ArrayList
        Dim bFlag As Boolean
        Dim sBanner As String = "Top_banner.jpg"
        Dim sHTML As String = Nothing
        '''''''''''''' Tabs ''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        sHTML = vbCr
        sHTML = sHTML & "        <!-- ''''''''''''''''''''''''''''''''Tabs'''''''''''''''''''''''''''''''''''''' -->" & vbCr
        sHTML = sHTML & vbCr

        sHTML = sHTML & "        <tr><td>" & vbCrLf
        sHTML = sHTML & "            <div id='menu'>" & vbCrLf
        sHTML = sHTML & "            <ul id='nav'>" & vbCrLf

        ' Starts True and is set False on the first role row read; it stays True when the key is
        ' empty or no rows match, and that selects the Help-only branch.
        Dim bStudent As Boolean = True
        '''''''''''''''''''''''''''''''''''GET User roles or return Help Link'''''''''''''''''''''''
        If Not sStudentIdPrimary = String.Empty Then

            ' Joins the student to its role links and the role definitions, filtered by the
            ' student's primary key and company.
            cmd1.commandtext = "SELECT tblStudentRoles.RoleId, tblStudent.StudentId, tblRoles.RoleDefault, tblRoles.RoleName "
            cmd1.commandtext = cmd1.commandtext & " FROM tblStudent "
            cmd1.commandtext = cmd1.commandtext & " INNER JOIN tblStudentRoles "
            cmd1.commandtext = cmd1.commandtext & " On tblStudent.StudentIdPrimary = tblStudentRoles.StudentIdPrimary "
            cmd1.commandtext = cmd1.commandtext & " INNER JOIN tblRoles "
            cmd1.commandtext = cmd1.commandtext & " ON tblStudentRoles.RoleId = tblRoles.RoleId "
            cmd1.commandtext = cmd1.commandtext & " Where tblStudent.StudentIdPrimary = @StudentIdPrimary"
            cmd1.commandtext = cmd1.commandtext & " AND tblStudent.CompanyId = @CompanyId"
            ' cmd1 is reused across calls, so the parameters from a previous call must be cleared
            ' first; otherwise adding @StudentIdPrimary again would leave duplicate names.
            cmd1.Parameters.Clear()
            cmd1.Parameters.AddWithValue("@StudentIdPrimary", sStudentIdPrimary)
            ' Appending "" turns a Nothing company id into an empty string before it is bound.
            cmd1.Parameters.AddWithValue("@CompanyId", sCompanyid & "")
            ' Opened outside the Try; the Finally then closes the shared connection even if
            ' reading throws, so a later call can open cn1 again instead of failing on an
            ' already-open connection.
            cn1.Open()
            Try
            dr1 = cmd1.ExecuteReader()
            bStudent = True
            Do While dr1.Read()
                RoleId.Add(dr1("RoleId"))
                RoleName.Add(dr1("RoleName"))
                RoleDefault.Add(dr1("RoleDefault"))
                bStudent = False
            Loop


            Finally
                ' dr1 can still hold an earlier reader if ExecuteReader throws; closing an already
                ' closed reader does nothing.
                If dr1 IsNot Nothing Then dr1.Close()
                cn1.Close()
            End Try

        End If
        If bStudent = True Then
            'This should be the help link
            If bHelp = "True" Then
                ' The Help item uses id 'cont' here but 'help' in the role branch, so styling
                ' keyed on the id differs between the two.
                sHTML = sHTML & "		    <li id='cont'><a href='javascript:helpWin()'>Help</a></li>" & vbCr
            End If
        Else
            'Do nav bar
            sHTML = sHTML & "		    <li id='home'><a href='../Students2/Pages/HomeKendo.aspx'>Student</a></li>" & vbCr
            For intCnt As Integer = 0 To RoleName.Count - 1
                ' The role name is HTML-encoded once and used for both the li id and the link
                ' text; for example "Admin & Staff" becomes "Admin &amp; Staff".
                Dim sRoleName As String = System.Web.HttpUtility.HtmlEncode(Convert.ToString(RoleName(intCnt)))
                '''''''''''''''''''Administrator''''''''''''''''''''''
                If LCase(RoleDefault(intCnt)) = "administrator" Then
                    ' RoleId and sUserRoleid are compared as lowercased text, so role 7 with
                    ' sUserRoleid "7" gets class ActiveLink. The LoginAs values are Admin, fto,
                    ' Supervisor and Instructor in the four branches.
                    sHTML = sHTML & "		    <li id='" & sRoleName & "' " & IIf(LCase(RoleId(intCnt).ToString) = LCase(sUserRoleid), "class = 'ActiveLink'", "") & "><a href='../Content2/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Admin&RoleId=" & RoleId(intCnt) & "'>" & sRoleName & "</a></li>" & vbCrLf
                End If
                '''''''''''''''''''FTO''''''''''''''''''''''
                If LCase(RoleDefault(intCnt)) = "fto" Then
                    sHTML = sHTML & "		    <li id='" & sRoleName & "' " & IIf(LCase(RoleId(intCnt).ToString) = LCase(sUserRoleid), "class = 'ActiveLink'", "") & "><a href='../Content2/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=fto&RoleId=" & RoleId(intCnt) & "'>" & sRoleName & "</a></li>" & vbCrLf
                End If
                '''''''''''''''''''Supervisor'''''''''''''''''''''''
                If LCase(RoleDefault(intCnt)) = "supervisor" Then
                    sHTML = sHTML & "		    <li id='" & sRoleName & "' " & IIf(LCase(RoleId(intCnt).ToString) = LCase(sUserRoleid), "class = 'ActiveLink'", "") & "><a href='../Content2/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Supervisor&RoleId=" & RoleId(intCnt) & "'>" & sRoleName & "</a></li>" & vbCrLf
                End If
                '''''''''''''''''''INSTRUCTOR'''''''''''''''''''''''
                If LCase(RoleDefault(intCnt)) = "instructor" Then
                    sHTML = sHTML & "		    <li id='" & sRoleName & "' " & IIf(LCase(RoleId(intCnt).ToString) = LCase(sUserRoleid), "class = 'ActiveLink'", "") & "><a href='../Content2/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginAs=Instructor&RoleId=" & RoleId(intCnt) & "'>" & sRoleName & "</a></li>" & vbCrLf
                End If
            Next
            'This should be the help link since a user is logged in
            If bHelp = "True" Then
                sHTML = sHTML & "		    <li id='help'><a href='javascript:helpWin()'>Help</a></li>" & vbCr
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''End of Users Roles'''''''''''''''''''''''
        sHTML = sHTML & "            </ul>" & vbCrLf
        sHTML = sHTML & "            </div>" & vbCrLf
        sHTML = sHTML & "        </td></tr>" & vbCrLf
        DisplayTitleAdminV2 = sHTML
    End Function

    ''' <summary>
    ''' Returns the menu row markup. For any LoginType equal to "student" in any case, only the
    ''' closing tags are produced. Otherwise each tab enabled on SessionCurrentRole gets a link,
    ''' some also needing a SessionConfigure flag, and Logout is added last. Link query values come
    ''' from SessionCompany.
    ''' </summary>
    Function DisplayAdminMenuV2(ByVal sSub As String, ByVal frmPageWidthSub As Short, ByVal frmCompanyId As Short, ByVal sStudentId As String, Optional ByVal RelativeFolder As String = "../", Optional ByVal MenuChoice As String = "Content") As String
        Dim sHTML As String = String.Empty
        Dim dr As SqlDataReader = Nothing
        Dim sSQL As String = String.Empty
        Dim sPermissionResult As String = String.Empty
        Dim sStudentIdPrimary As String = String.Empty
        Dim sScript As String = String.Empty
        Dim sDate As String = String.Empty
        Dim sInstances As String = String.Empty
        Dim sInstanceAvailable As String = String.Empty
        Dim sUserName As String = String.Empty
        Dim sError As String = String.Empty


        ''' To his point that have only worked with text menu structure.
        If LCase(SessionCompany.LoginType) = "student" Then

        Else
            ' Starts the row and cell that continue the Menu_Back table opened by WriteHeaderV2,
            ' then nests the link tables.
            sHTML += "	<tr><td>" + vbCrLf
            sHTML += "	<table class='menulink'  cellpadding='0' cellspacing='0' border='0' width = '100%'>" & vbCrLf
            sHTML += "	    <tr valign = 'top'><td>" & vbCrLf

            sHTML += "	    <table cellpadding='1' cellspacing='0' border='0'>" + vbCrLf
            sHTML += "        <tr>" + vbCrLf

            If SessionCurrentRole.RoleOrganizationTab = True Then
                ' The class is built from three parts: menulink, then Selected when sSub matches
                ' the tab key, then _wide on some tabs. For example, sSub "Organization" gives
                ' menulinkSelected_wide.
                sHTML += "        <td><a href='" + RelativeFolder + "Organization2/AdminOrganization.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "organization", "Selected", "") & "_wide'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Organization</a></td>" & vbCrLf
            End If

            If SessionCurrentRole.RoleStudentsTab = True Then
                ' With no custom name set, the tab reads Students with the plain class; a custom
                ' StudentListNameforStudents label is used as the text and gets the _wide class.
                If SessionThemePlaceHolderName.StudentListNameforStudents = String.Empty Then
                    sHTML += "        <td><a href='" + RelativeFolder + "StudentDetails2/AdminStudentList.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "student", "Selected", "") & "'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Students</a></td>" & vbCrLf
                Else
                    sHTML += "        <td><a href='" + RelativeFolder + "StudentDetails2/AdminStudentList.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "student", "Selected", "") & "_wide'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;" + SessionThemePlaceHolderName.StudentListNameforStudents + "</a></td>" & vbCrLf
                End If
            End If


            If SessionCurrentRole.RoleContentTab = True Then sHTML += "        <td><a href='" + RelativeFolder + "Content2/Content.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "content", "Selected", "") & "'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Content</a></td>" & vbCrLf


            'Live Conference
            If SessionCurrentRole.RoleLiveTab And SessionConfigure.ClassroomConfigured = True Then sHTML += "        <td><a href='" + RelativeFolder + "Live2/LiveSchedule.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "live", "Selected", "") & "'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Live</a></td>" & vbCrLf

            ' Each single-line tab below follows the same pattern: a role flag, a target page
            ' under RelativeFolder, and a lowercase sSub key for the Selected class.
            If SessionCurrentRole.RoleEnrollTab = True Then sHTML += "        <td><a href='" + RelativeFolder + "Enroll2/adminEnroll.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "enroll", "Selected", "") & "'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Enroll</a></td>" & vbCrLf
            If SessionCurrentRole.RoleReportsTab = True Then sHTML += "        <td><a href='" + RelativeFolder + "Reports2/Reports.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "reports", "Selected", "") & "'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Reports</a></td>" & vbCrLf

            ' Shown only when the role allows it and certificates are configured; the label is the
            ' theme's plural name for certificates.
            If SessionCurrentRole.RoleCertificateTab And SessionConfigure.CertificatesConfigured Then sHTML += "        <td><a href='" + RelativeFolder + "CertificatesInUse2/UseCertificate.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "studentcertificate", "Selected", "") & "_wide'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;" + SessionThemePlaceHolderName.NameforCertificatePlural + "</a></td>" & vbCrLf

            If SessionCurrentRole.RoleSetupTab = True Then sHTML += "        <td><a href='" + RelativeFolder + "Setup2/AdminSetup.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "setup", "Selected", "") & "_wide'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Setup</a></td>" & vbCrLf

            ' Needs both the role's Create flag and SessionConfigure.CreateConfigured.
            If SessionCurrentRole.RoleCreateTab And SessionConfigure.CreateConfigured Then sHTML += "        <td><a href='" + RelativeFolder + "Create2/Main.aspx?CompanyId=" + SessionCompany.CompanyID + "&LoginType=" + SessionCompany.LoginType + "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & "' class='menulink" & IIf(LCase(sSub) = "create", "Selected", "") & "'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Create</a></td>" & vbCrLf

            ' Logout is always present for non-student logins and carries no query string.
            sHTML += "      <td><a href='" & RelativeFolder & "StudentAccessPath2/Logout.aspx  ' class='menulink'><img src='" & RelativeFolder & "images/menuarrow.gif' align='middle' border='0'/>&nbsp;Logout</a></td>" & vbCr
        End If

        ' These closing tags are appended in both branches, including the student branch that
        ' opened nothing.
        sHTML += "    </tr>" + vbCrLf
        sHTML += "	</table>" + vbCrLf

        sHTML += "	</td>" + vbCrLf
        sHTML += "" + vbCrLf
        sHTML += "" + vbCrLf


        Return sHTML

    End Function

    ''' <summary>
    ''' Counts permission rows for the given permission name, using SessionCompany.LoginType as the
    ''' role name and SessionCompany.CompanyID as the company. It opens a fresh connection on each
    ''' call.
    ''' </summary>
    Private Function PermissionExists(ByVal RolePermission) As Boolean
        Dim cn As New SqlConnection(strConnection)
        Dim cmd As Object = cn.CreateCommand
        Dim dr As SqlDataReader
        Dim result As String = Nothing


        cn.Open()
        ' count(1) always returns exactly one row, so result ends up holding the count as text.
        cmd.commandtext = "SELECT count(1) FROM tblRoles_RolePermissions WHERE PermissionName = @PermissionName and RoleName = @RoleName and CompanyId = @CompanyId"
        cmd.Parameters.AddWithValue("@PermissionName", RolePermission & "")
        cmd.Parameters.AddWithValue("@RoleName", SessionCompany.LoginType & "")
        cmd.Parameters.AddWithValue("@CompanyId", SessionCompany.CompanyID & "")
        dr = cmd.ExecuteReader
        Do While dr.Read()
            result = dr(0).ToString
        Loop
        dr.Close()
        cn.Close()

        ' The text count is converted back to a number for the comparison, so "2" gives True and
        ' "0" gives False.
        Return result > 0

    End Function

    ''' <summary>
    ''' Runs the given SQL text as is on a fresh connection. It returns the first column of the last
    ''' row read, as a string, or Nothing when no rows come back; rows of 5 and then 9 return "9".
    ''' </summary>
    Function GetValue(ByVal SQL As String) As Object
        Dim cn As New SqlConnection(strConnection)
        Dim cmd As Object = cn.CreateCommand
        Dim dr As SqlDataReader
        Dim result As String = Nothing


        cn.Open()
        Try
        cmd.commandtext = SQL
        dr = cmd.ExecuteReader
        Do While dr.Read()
            result = dr(0).ToString
        Loop
        Finally
            ' dr stays Nothing when ExecuteReader throws, so the check avoids closing a reader
            ' that was never returned; the connection is closed either way.
            If dr IsNot Nothing Then dr.Close()
            cn.Close()
        End Try

        Return result
    End Function



End Class
