Imports System.Configuration
Imports System.Data.SqlClient
Imports Telerik.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text
Imports System.Drawing

''' <summary>
''' Page subclass whose functions return header and navigation HTML as strings, building Telerik
''' RadMenu controls from the session company, role and theme objects and from database lookups. The
''' shared connection and command are created in the constructor and reused by DisplayAdminMenuV3,
''' which opens and closes the connection around each query.
''' </summary>
Public Class IncludeFunctions3
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Read from the "AdminDBConnectionString" entry in the constructor; PermissionExists and
    ''' GetValue use it to open their own connections instead of sharing cn1.
    ''' </summary>
    Dim strConnection As String
    ''' <summary>
    ''' Shared connection; it stays closed between queries and DisplayAdminMenuV3 opens it only for
    ''' the length of each reader.
    ''' </summary>
    Dim cn1 As SqlConnection
    ''' <summary>
    ''' Declared as Object, so CommandText and Parameters are late bound; because one command is
    ''' reused, each query clears its parameters and rebuilds its text first.
    ''' </summary>
    Dim cmd1 As Object
    Dim dr1 As SqlDataReader
    Dim dr2 As SqlDataReader
    ''' <summary>
    ''' Set on each DisplayAdminMenuV3 call and read back by bindMenu, which looks up items through
    ''' this field rather than through its argument.
    ''' </summary>
    Dim headerRadMenu As RadMenu
    ''' <summary>
    ''' Only assigned when roles rows exist on a non-postback request, so it can still be Nothing
    ''' when the render step checks it.
    ''' </summary>
    Dim rolesRadMenu As RadMenu
    Public Event ItemClick(ByVal sender As Object, ByVal e As RadMenuEventArgs)

    ''' <summary>
    ''' Returns the opening of a table row. When AdminVideo.asp exists next to the current request
    ''' path, the row carries a right-aligned link with the video icon; otherwise it is a bare cell.
    ''' Either way the td and tr are left open for the caller to close.
    ''' </summary>
    Public Function AddName(ByVal Text, ByVal frmAppearInnerTableWidthSub, ByVal sVideoFileName) As String
        Dim AddNameReturn, objFSO, sFilePath
        ' Late-bound COM object, so FileExists is resolved at run time.
        objFSO = CreateObject("Scripting.FileSystemObject")
        ' MapPath with a relative name resolves against the folder of the current request, so the
        ' result depends on which page calls this.
        sFilePath = Server.MapPath("AdminVideo.asp")
        If objFSO.FileExists(sFilePath) Then
            AddNameReturn = vbTab & "<tr><td colspan = '20' align = 'right'><a href='AdminVideo.asp'><img src='../images/Video_small.png' align='middle' border='0'/></a>" & vbNewLine
        Else
            AddNameReturn = vbTab & "<tr><td>" & vbNewLine

        End If
        objFSO = Nothing

        Return AddNameReturn
    End Function


    ''' <summary>
    ''' Returns the page's opening markup: an outer table of frmPageWidth pixels, a banner row, the
    ''' title text row, the navigation markup from DisplayAdminMenuV3, and then a set of nested
    ''' tables plus the div "Contemp" that are deliberately left open. Whatever the caller adds goes
    ''' inside them, and closing markup must follow later. Calling this also adds RadMenu controls
    ''' to pForm, through DisplayAdminMenuV3.
    ''' </summary>
    Function WriteHeaderV3(ByVal MenuName As String, _
                           ByVal pForm As HtmlControls.HtmlForm, _
                           ByRef frmPageWidth As Int16, _
                           ByRef frmPageHeight As Int16, _
                           ByRef frmAppearInnerTableWidthSub As String, _
                           ByRef frmAppearMenuBgColorSub As String, _
                           ByVal frmPrinter As String, _
                           ByRef frmPageTitle As String, _
                           ByVal PrinterFriendly As String, _
                           ByVal StudentIdPrimary As String, _
                           ByVal RoleId As String, _
                           Optional ByVal RelativeFolder As String = "../", _
                           Optional ByVal ChoiceOfMenu As String = "Content") As String


        Dim objFSO
        Dim sFilePath As String

        objFSO = CreateObject("Scripting.FileSystemObject")
        sFilePath = Server.MapPath("AdminVideo.asp")

        Dim WriteHeaderReturn As String = Nothing
        ' frmPageWidth is an Int16 concatenated as its decimal text, e.g. 980 gives width='980'.
        WriteHeaderReturn = "    <table cellspacing='0' cellpadding='0' align='center' width='" & frmPageWidth & "' bgcolor='ffffff' border='0'>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "    <tr><td>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "    <!-- ''''''''''''''''''''''''''Image and Tabs'''''''''''''''''''''''''''''''''''''' -->" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "        <table width='" & frmPageWidth & "' height = '60' bgcolor = '#2B5376' border = '0' cellpadding = '0' cellspacing = '0'>" & vbNewLine
        'MyPageTitle
        WriteHeaderReturn = WriteHeaderReturn & "        <title>" & frmPageTitle & "</title>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "        <!-- ''''''''''''''''''''''''''''''''Image'''''''''''''''''''''''''''''''''''''' -->" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "        <tr><td>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "        <table cellpadding = '0' cellspacing = '0' border = '0' width = '100%'>" & vbNewLine
        ' The banner cell takes its background image from the company URL, with a green fallback
        ' colour.
        WriteHeaderReturn = WriteHeaderReturn & " <td width='" & frmPageWidth & "' height= '110' background='" & SessionCompany.CompanyURL & "/Setup2/HeaderImages/Top_banner.jpg' bgcolor='#99CC33' valign = 'bottom'>"
        ' Compared as text, so only the exact string "True" picks this branch. The two branches
        ' differ in row height (0 against 80) and in default background colour (#000 against
        ' #99CC00) when no theme colour is set.
        If SessionCompanyTheme.TitleHasImage = "True" Then
            If SessionCompanyTheme.TitleImageBackColor <> "" Then
                WriteHeaderReturn = WriteHeaderReturn & "            <tr><td width='" & frmPageWidth & "' height= '0' bgcolor='" & SessionCompanyTheme.TitleImageBackColor & "' valign = 'bottom'>" & vbNewLine
            Else
                WriteHeaderReturn = WriteHeaderReturn & "            <tr><td width='" & frmPageWidth & "' height= '0' bgcolor='#000' valign = 'bottom'>" & vbNewLine
            End If
            ' The title text is written only when a title URL is configured, so an empty
            ' TitleTextURL leaves the row with no text. The href is read from
            ' Session("TitleTextURL"), not from the theme property that was tested, and the title
            ' text is HTML-encoded.
            If SessionCompanyTheme.TitleTextURL <> "" Then
                WriteHeaderReturn += "                <a href='" & Session("TitleTextURL") & "'>" & vbNewLine
                WriteHeaderReturn = WriteHeaderReturn & "                <font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & HttpUtility.HtmlEncode(SessionCompanyTheme.TitleText) & "</b></font>" & vbNewLine
                WriteHeaderReturn += "                </a>" + vbNewLine
            End If
            WriteHeaderReturn = WriteHeaderReturn & "            </td></tr>" & vbNewLine
        Else
            If SessionCompanyTheme.TitleImageBackColor <> "" Then
                WriteHeaderReturn = WriteHeaderReturn & "                <tr><td width ='" & frmPageWidth & "' height = '80' bgcolor = '" & SessionCompanyTheme.TitleImageBackColor & "' valign = 'bottom'>" & vbNewLine
            Else
                WriteHeaderReturn = WriteHeaderReturn & "                <tr><td width ='" & frmPageWidth & "' height = '80' bgcolor = '#99CC00' valign = 'bottom'>" & vbNewLine
            End If
            If SessionCompanyTheme.TitleTextURL <> "" Then
                WriteHeaderReturn += "                <a href='" & Session("TitleTextURL") & "'>" & vbNewLine
                WriteHeaderReturn = WriteHeaderReturn & "                <font face='verdana, arial' color='" & SessionCompanyTheme.TitleImageFontColor & "' size='4'><b>" & HttpUtility.HtmlEncode(SessionCompanyTheme.TitleText) & "</b></font>" & vbNewLine
                WriteHeaderReturn += "                </a>" + vbNewLine
            End If
            WriteHeaderReturn = WriteHeaderReturn & "            </td></tr>" & vbNewLine
        End If

        WriteHeaderReturn = WriteHeaderReturn & "        </table>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "        </td></tr>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine

        ' Uses the section name passed in together with the session company's id and student id;
        ' the RelativeFolder argument is passed through and the menu choice is fixed to "Content".
        WriteHeaderReturn += DisplayAdminMenuV3(MenuName, _
                                               pForm, _
                                               frmPageWidth, _
                                               SessionCompany.CompanyID, _
                                               SessionCompany.StudentId, _
                                               RelativeFolder, _
                                               "Content")

        ' Closes the banner table and its cell; the menu row that follows opens the tables the
        ' caller's content will sit in.
        WriteHeaderReturn = WriteHeaderReturn & "    </table> " & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "    </td></tr>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "        <!-- ''''''''''''''''''''''''''''''''Menu'''''''''''''''''''''''''''''''''''''' -->" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "    <tr><td>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "    <table align='left' height='100%' cellpadding = '0' cellspacing = '0' border = '0' width = '100%'>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & "    <tr valign = 'top'>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<td>" & vbNewLine
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<table class = 'Menu_Back'  align = 'left' border = '0' cellspacing = '1' cellpadding = '1' width = '100%'>" & vbNewLine
        ' From here on, lines end with vbCr instead of vbNewLine, and the inner width comes
        ' straight from frmAppearInnerTableWidthSub as text.
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<table width = '" & frmAppearInnerTableWidthSub & "' border='0' cellpadding = '0' cellspacing = '0' align = 'center' bgcolor='ffffff'>" & vbCr
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<tr><td valign = 'top' align='center'>" & vbCr
        ' Opened here and left open together with the tables around it; the page's closing markup
        ' has to end them in reverse order.
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<div id = 'Contemp'>" & vbCr
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<table width = '100%' align = 'right' border = '0'>" & vbCr
        WriteHeaderReturn = WriteHeaderReturn & vbTab & "<tr><td valign = 'top' align='left'>" & vbCr


        objFSO = Nothing
        Return WriteHeaderReturn
    End Function

    ''' <summary>
    ''' Builds the navigation menu and returns its HTML. It creates one top RadMenu item whose
    ''' children are section links allowed by the current role and configuration, looks up the
    ''' user's display name and roles, selects the current section and role, then renders both menus
    ''' into the StringBuilder and hides the controls. The menus are also added to pForm, so this
    ''' must run while the form's control tree can still be changed.
    ''' </summary>
    Function DisplayAdminMenuV3(ByVal sSub As String, _
                               ByVal pForm As HtmlControls.HtmlForm, _
                               ByVal frmPageWidthSub As Int16, _
                               ByVal frmCompanyId As Int16, _
                               ByVal sStudentId As String, _
                               Optional ByVal RelativeFolder As String = "../", _
                               Optional ByVal MenuChoice As String = "Content") As String

        Dim sb As New StringBuilder()
        Dim headerMenu As String = String.Empty
        Dim drTemp As SqlDataReader = Nothing

        Dim DisplayAdminMenuReturn As String = String.Empty
        Dim sStudentIdPrimary As String = String.Empty
        Dim sFirstName As String = String.Empty
        Dim sLastName As String = String.Empty
        Dim sFullName As String = String.Empty
        Dim sFullNameDB As String = String.Empty
        Dim sIndicatorText As String = String.Empty
        Dim sSubpage As String = String.Empty
        Dim sContentName As String = String.Empty
        Dim sUsersReadingName As String
        Dim sProcessName As String = String.Empty
        Dim sCertName As String
        Dim imagePath As String = String.Empty

        ' Theme names replace defaults only when they are not Nothing; an empty string is kept as
        ' empty. For students, "s" is appended, so "Learner" becomes "Learners".
        sCertName = If(Not IsNothing(SessionThemePlaceHolderName.NameforCertificatePlural), SessionThemePlaceHolderName.NameforCertificatePlural, "Certificates")
        sUsersReadingName = If(Not IsNothing(SessionThemePlaceHolderName.StudentListNameforStudents), SessionThemePlaceHolderName.StudentListNameforStudents & "s", "Students")
        ' A new menu is made on each call, with the fixed ID "RadMenu1", and stored in the field
        ' so bindMenu can reach it.
        headerRadMenu = New RadMenu
        headerRadMenu.ID = "RadMenu1"
        headerRadMenu.RegisterWithScriptManager = False
        headerRadMenu.Flow = ItemFlow.Vertical
        headerRadMenu.DefaultGroupSettings.ExpandDirection = Telerik.Web.UI.ExpandDirection.Down
        headerRadMenu.Font.Bold = True


        ' Single top-level item. bindMenu later sets its text to the current section's label, and
        ' its children make up the dropdown of sections.
        Dim titem As New RadMenuItem
        titem.EnableImageSprite = False
        titem.Height = Unit.Pixel(22)
        titem.Width = Unit.Pixel(118)
        titem.CssClass = "menuItem"
        titem.ForeColor = Color.White

        If LCase(sSub) = "dashboard" Then
            ' Each link goes through Forward.aspx, with Forward set to the company URL followed by
            ' the section path and a query of CompanyId, LoginType, StudentId and RoleId. Only {0}
            ' is a placeholder; the other values are concatenated before formatting, and a
            ' trailing space ends the string. For CompanyId 7 and RoleId 3 the query holds
            ' "CompanyId=7" and "RoleId=3".
            titem.Items.Add(New RadMenuItem("Dashboard", String.Format("Forward.aspx?Forward={0}/Home2/DashboardHome.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
        Else
            titem.Items.Add(New RadMenuItem("Dashboard", String.Format("Forward.aspx?Forward={0}/Home2/DashboardHome.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
        End If


        ' A section appears only when the current role's tab flag is set. The child's text is what
        ' bindMenu and the Select Case further down look for, so a label changed here must be
        ' changed there too.
        If SessionCurrentRole.RoleOrganizationTab Then
            If LCase(sSub) = "organization" Then
                titem.Items.Add(New RadMenuItem("Organization", String.Format("Forward.aspx?Forward={0}/Organization2/AdminOrganization.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            Else
                titem.Items.Add(New RadMenuItem("Organization", String.Format("Forward.aspx?Forward={0}/Organization2/AdminOrganization.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            End If
        End If
        If SessionCurrentRole.RoleStudentsTab Then
            If LCase(sSub) = "student" Then
                titem.Items.Add(New RadMenuItem(sUsersReadingName, String.Format("Forward.aspx?Forward={0}/StudentDetails2/AdminStudentList.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            Else
                titem.Items.Add(New RadMenuItem(sUsersReadingName, String.Format("Forward.aspx?Forward={0}/StudentDetails2/AdminStudentList.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            End If
        End If
        If SessionCurrentRole.RoleContentTab Then
            If LCase(sSub) = "content" Then
                titem.Items.Add(New RadMenuItem("Content", String.Format("Forward.aspx?Forward={0}/Content2/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            Else
                titem.Items.Add(New RadMenuItem("Content", String.Format("Forward.aspx?Forward={0}/Content2/Content.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            End If
        End If
        ' And is not short-circuiting, so both flags are read; Live needs the role flag and a
        ' configured classroom.
        If SessionCurrentRole.RoleLiveTab And SessionConfigure.ClassroomConfigured Then
            If LCase(sSub) = "live" Then
                titem.Items.Add(New RadMenuItem("Live", String.Format("Forward.aspx?Forward={0}/Live2/LiveSchedule.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            Else
                titem.Items.Add(New RadMenuItem("Live", String.Format("Forward.aspx?Forward={0}/Live2/LiveSchedule.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            End If
        End If
        If SessionCurrentRole.RoleEnrollTab Then
            If LCase(sSub) = "enroll" Then
                titem.Items.Add(New RadMenuItem("Enroll", String.Format("Forward.aspx?Forward={0}/Enroll2/adminEnroll.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            Else
                titem.Items.Add(New RadMenuItem("Enroll", String.Format("Forward.aspx?Forward={0}/Enroll2/adminEnroll.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            End If
        End If

        ' Reports, Certificates and Create each need both the role flag and the matching
        ' configured flag.
        If SessionCurrentRole.RoleReportsTab Then
            If SessionConfigure.ReportsConfigured Then
                If LCase(sSub) = "reports" Then
                    titem.Items.Add(New RadMenuItem("Reports", String.Format("Forward.aspx?Forward={0}/Reports2/Reports.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
                Else
                    titem.Items.Add(New RadMenuItem("Reports", String.Format("Forward.aspx?Forward={0}/Reports2/Reports.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
                End If
            End If
        End If

        If SessionCurrentRole.RoleSetupTab Then
            If LCase(sSub) = "setup" Then
                titem.Items.Add(New RadMenuItem("Setup", String.Format("Forward.aspx?Forward={0}/Setup2/AdminSetup.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            Else
                titem.Items.Add(New RadMenuItem("Setup", String.Format("Forward.aspx?Forward={0}/Setup2/AdminSetup.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
            End If
        End If

        If SessionCurrentRole.RoleCertificateTab Then
            If SessionConfigure.CertificatesConfigured Then
                ' The label comes from the theme's plural certificate name, so the comparison is
                ' case-insensitive on that name.
                If LCase(sSub) = LCase(sCertName) Then
                    titem.Items.Add(New RadMenuItem(sCertName, String.Format("Forward.aspx?Forward={0}/CertificatesInUse2/UseCertificate.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
                Else
                    titem.Items.Add(New RadMenuItem(sCertName, String.Format("Forward.aspx?Forward={0}/CertificatesInUse2/UseCertificate.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
                End If

            End If

        End If
        If SessionCurrentRole.RoleCreateTab Then
            If SessionConfigure.CreateConfigured Then
                If LCase(sSub) = "create" Then
                    titem.Items.Add(New RadMenuItem("Create", String.Format("Forward.aspx?Forward={0}/Create2/Main.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
                Else
                    titem.Items.Add(New RadMenuItem("Create", String.Format("Forward.aspx?Forward={0}/Create2/Main.aspx?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & SessionCompany.RoleId & " ", SessionCompany.CompanyURL)))
                End If
            End If
        End If
        If SessionCurrentRole.RoleFTOTab Then
            If SessionConfigure.FTOConfigured Then
                ' This link fills all five values through placeholders, has no trailing space, and
                ' is labelled "FieldTraining", the text the Select Case below looks for.
                titem.Items.Add(New RadMenuItem("FieldTraining", String.Format("Forward.aspx?Forward={0}/FTOAdmin/FTOMain.aspx?CompanyId={1}&LoginType={2}&StudentId={3}&RoleId={4}", SessionCompany.CompanyURL, SessionCompany.CompanyID, SessionCompany.LoginType, SessionCompany.StudentId, SessionCompany.RoleId)))
            End If
        End If

        titem.Font.Bold = True
        titem.Style.Add("font-family", "Verdana")
        titem.Style.Add("font-size", "13px")
        headerRadMenu.Items.Add(titem)
        ' Adding the menu to the form puts it in the page's control tree; it is rendered by hand
        ' below and then hidden so the form does not output it a second time.
        pForm.Controls.Add(headerRadMenu)

        ' Default display name. It is kept when the lookup below is skipped or returns no rows,
        ' and later becomes "System " plus the title-cased login type.
        Dim sUser As String = "Admin"

        ' In VB, a Nothing string equals String.Empty, so a missing StudentId or RoleId counts as
        ' empty here. And evaluates all three tests, and the lookup runs only when RoleId is
        ' numeric.
        If SessionCompany.StudentId <> String.Empty And SessionCompany.RoleId <> String.Empty And IsNumeric(SessionCompany.RoleId) Then
            ' Builds a FirstName LastName display name for the student who holds the session role.
            ' The primary id is preferred when present, and the student id is used otherwise.
            cmd1.commandtext = "SELECT tblStudent.FirstName +' '+tblStudent.LastName AS NAME FROM tblStudent INNER JOIN tblStudentRoles   "
            cmd1.Parameters.Clear()
            cmd1.commandtext = cmd1.commandtext + " ON tblStudent.StudentIdPrimary = tblStudentRoles.StudentIdPrimary  "
            If Not String.IsNullOrEmpty(SessionCompany.StudentIdPrimary) Then
                cmd1.commandtext = cmd1.commandtext + " Where tblStudent.StudentIdPrimary = @StudentIdPrimary"
                cmd1.Parameters.AddWithValue("@StudentIdPrimary", SessionCompany.StudentIdPrimary)

            Else
                cmd1.commandtext = cmd1.commandtext + " Where tblStudent.StudentId = @StudentId"
                cmd1.Parameters.AddWithValue("@StudentId", SessionCompany.StudentId)

            End If

            cmd1.commandtext = cmd1.commandtext + " AND tblStudent.CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@CompanyId", SessionCompany.CompanyID)
            cmd1.commandtext = cmd1.commandtext + " AND tblStudentRoles.RoleId = @RoleId"
            cmd1.Parameters.AddWithValue("@RoleId", SessionCompany.RoleId)


            ' The connection is opened before the Try, so a failed Open skips the Finally; once
            ' open, the Finally closes both the reader and the connection.
            cn1.Open()
            Try
                dr1 = cmd1.ExecuteReader

                ' When several rows match, the last one read wins.
                While dr1.Read()
                    sUser = dr1.Item("NAME")
                End While
            Finally
                If dr1 IsNot Nothing Then dr1.Close()
                cn1.Close()
            End Try
        End If

        ' Same guard as above. This query lists every distinct role the user holds in the company,
        ' with no role filter, to fill the roles dropdown.
        If SessionCompany.StudentId <> String.Empty And SessionCompany.RoleId <> String.Empty And IsNumeric(SessionCompany.RoleId) Then


            cmd1.commandtext = ""
            ' Parameters from the name lookup are still on the shared command and must be cleared
            ' before the new ones are added.
            cmd1.Parameters.Clear()
            cmd1.commandtext = "SELECT DISTINCT tblRoles.RoleId, tblRoles.BasedOnRole, tblRoles.RoleName From tblRoles Inner join tblStudentRoles "
            cmd1.commandtext = cmd1.commandtext + " ON tblStudentRoles.RoleId = tblRoles.RoleId Inner join tblStudent ON tblStudentRoles.StudentIdPrimary = tblStudent.StudentIdPrimary  "
            If Not String.IsNullOrEmpty(SessionCompany.StudentIdPrimary) Then
                cmd1.commandtext = cmd1.commandtext + " Where tblStudent.StudentIdPrimary = @StudentIdPrimary"
                cmd1.Parameters.AddWithValue("@StudentIdPrimary", SessionCompany.StudentIdPrimary)
            Else
                cmd1.commandtext = cmd1.commandtext + " Where tblStudent.StudentId = @StudentId"
                cmd1.Parameters.AddWithValue("@StudentId", SessionCompany.StudentId)
            End If
            cmd1.commandtext = cmd1.commandtext + " AND tblStudent.CompanyId = @CompanyId "
            cmd1.Parameters.AddWithValue("@CompanyId", SessionCompany.CompanyID)

            cn1.Open()
            Try

            dr2 = cmd1.ExecuteReader


            Dim dtReader As DataTable = New DataTable()
            ' Load reads the whole roles result into memory, so the rows are still available after
            ' the reader is closed.
            dtReader.Load(dr2)

            ' Virtual path of the current request. Each role link sends the user back to this same
            ' page with a different RoleId.
            Dim fileName As String = System.Web.HttpContext.Current.Request.FilePath.ToString()
            ' Default label, kept when no role row matches the session RoleId.
            Dim RoleName As String = SessionThemePlaceHolderName.StudentListNameforStudents

            If Not String.IsNullOrEmpty(cmd1.commandtext) Then
                ' Reuses the roles query and its parameters, adding a filter on the session RoleId
                ' to fetch the name of the current role.
                cmd1.commandtext = cmd1.commandtext + " AND tblRoles.RoleId = @RoleId "
                cmd1.Parameters.AddWithValue("@RoleId", SessionCompany.RoleId)
                dr1 = cmd1.ExecuteReader
                While dr1.Read()
                    RoleName = dr1.Item("RoleName")
                End While
            End If
            ' Width of the top item, from the role name's length: up to 6 characters gives 75; 7
            ' to 11 gives length*11+5, so "Manager" (7) gives 82; above 11 gives length*10-5, so
            ' 14 characters give 135.
            Dim currentWidth As Integer = RoleName.Length
            If (RoleName.Length > 6 And RoleName.Length <= 11) Then
                currentWidth = RoleName.Length * 11 + 5
            ElseIf (RoleName.Length > 11) Then

                currentWidth = RoleName.Length * 10 - 5

            Else
                currentWidth = 75
            End If

            ' The roles menu is built only on the first request and only when the user has at
            ' least one role row; otherwise rolesRadMenu stays Nothing and is not rendered.
            If Not IsPostBack Then
                If dtReader.Rows.Count > 0 Then
                    ' The roles table is kept in session under "dtRoles".
                    Session("dtRoles") = dtReader

                    rolesRadMenu = New RadMenu
                    rolesRadMenu.ID = "RolesMenu1"
                    rolesRadMenu.RegisterWithScriptManager = False
                    rolesRadMenu.Flow = ItemFlow.Vertical
                    rolesRadMenu.DefaultGroupSettings.ExpandDirection = Telerik.Web.UI.ExpandDirection.Down
                    rolesRadMenu.Font.Bold = True
                    Dim titemtemp As New RadMenuItem
                    titemtemp.EnableImageSprite = False
                    titemtemp.Height = Unit.Pixel(22)
                    titemtemp.CssClass = "menuItem"
                    titemtemp.ForeColor = Color.White
                    ' First child: the student home link, labelled with the theme's student name.
                    ' It carries StudentIDPrimary, CompanyId and StudentID but no RoleId.
                    titemtemp.Items.Add(New RadMenuItem(SessionThemePlaceHolderName.StudentListNameforStudents, String.Format("Forward.aspx?Forward={0}/Students2/Pages/HomeKendo.aspx?StudentIDPrimary=" & SessionCompany.StudentIdPrimary & "&CompanyId=" & SessionCompany.CompanyID & "&StudentID=" & SessionCompany.StudentId & "", SessionCompany.CompanyURL)))
                    ' One child per role row, labelled with the HTML-encoded role name and linking
                    ' to the current page with that row's RoleId. tRoleItem only holds the text
                    ' and value; a new item is built from them, so its 100px width is not carried
                    ' over.
                    For Each dataRw As DataRow In dtReader.Rows
                        Dim tRoleItem As New RadMenuItem()
                        tRoleItem.Text = HttpUtility.HtmlEncode(dataRw("RoleName").ToString())
                        tRoleItem.Value = dataRw("RoleId").ToString()
                        tRoleItem.Width = Unit.Pixel(100)
                        titemtemp.Items.Add(New RadMenuItem(tRoleItem.Text, String.Format("Forward.aspx?Forward={0}{1}?CompanyId=" & SessionCompany.CompanyID & "&LoginType=" & SessionCompany.LoginType & "&StudentId=" & SessionCompany.StudentId & "&RoleId=" & tRoleItem.Value & "", SessionCompany.CompanyURL, fileName)))
                    Next

                    titemtemp.Font.Bold = True
                    titemtemp.Style.Add("font-family", "Verdana")
                    titemtemp.Style.Add("font-size", "13px")
                    titemtemp.Width = Unit.Pixel(currentWidth)
                    rolesRadMenu.Items.Add(titemtemp)
                    pForm.Controls.Add(rolesRadMenu)

                    If Not Page.IsPostBack Then
                        ' Items were added with encoded text, so the current role is looked up by
                        ' its encoded name. An empty role name, or one equal to the student label,
                        ' selects the student item instead. A failed lookup passes Nothing, and
                        ' bindRolesMenu then only resets the children.
                        If Not String.IsNullOrEmpty(RoleName) And LCase(RoleName) <> LCase(SessionThemePlaceHolderName.StudentListNameforStudents) Then
                            bindRolesMenu(rolesRadMenu.Items(0).Items.FindItemByText(HttpUtility.HtmlEncode(RoleName)), rolesRadMenu)
                        Else
                            bindRolesMenu(rolesRadMenu.Items(0).Items.FindItemByText(SessionThemePlaceHolderName.StudentListNameforStudents), rolesRadMenu)
                        End If
                    End If

                End If

            End If
            Finally
                ' Closes the roles reader and the shared connection even if loading or the
                ' role-name query throws.
                If dr2 IsNot Nothing Then dr2.Close()
                cn1.Close()
            End Try
        End If


        ' Display label for the section, used to find the menu item, the icon and the margin.
        Dim sSubDesc As String = sSub
        Dim sImageIcon As String = String.Empty
        Dim sUserIcon As String = "user.png"
        Dim menuMargin As String = "100px"



        ' Also true when the database name really is "admin" in any case; for LoginType "admin"
        ' the result is "System Admin".
        If LCase(sUser) = "admin" Then
            sUser = System.Globalization.CultureInfo.CurrentUICulture.TextInfo.ToTitleCase(SessionCompany.LoginType)
            sUser = "System " + sUser
        End If
        ' The student item is labelled with the plural theme name, so "Student" is mapped to it or
        ' the lookup below would not find it.
        If LCase(sSubDesc) = LCase("Student") Then
            sSubDesc = sUsersReadingName
        End If

        ' On postbacks no item is selected, so the top item keeps empty text and every section
        ' stays in the dropdown.
        If Not Page.IsPostBack Then
            If Not String.IsNullOrEmpty(sSubDesc) And LCase(sSubDesc) <> LCase("Dashboard") Then
                ' Looks up the child whose text equals the label; if none matches, bindMenu
                ' receives Nothing and only resets the children.
                bindMenu(headerRadMenu.Items(0).Items.FindItemByText(sSubDesc), headerRadMenu)
            Else
                bindMenu(headerRadMenu.Items(0).Items.FindItemByText("Dashboard"), headerRadMenu)
            End If
        End If

        ' Picks the section icon and the left padding of the down-arrow image. The certificate and
        ' student cases compare against theme-derived names at run time, and the first matching
        ' case wins. Unmatched labels such as Dashboard leave the icon empty and the margin at
        ' 100px.
        Select Case LCase(sSubDesc)
            Case LCase("Organization")
                sImageIcon = "org_small.png"
                menuMargin = "140px"
            Case LCase(sUsersReadingName)
                sImageIcon = "students_small.png"
                menuMargin = "120px"
            Case LCase("Content")
                sImageIcon = "content_small.png"
                menuMargin = "100px"
            Case LCase("Live")
                sImageIcon = "live_small.png"
                menuMargin = "75px"
            Case LCase("Enroll")
                sImageIcon = "enroll_small.png"
                menuMargin = "85px"
            Case LCase("Reports")
                sImageIcon = "reports_small.png"
                menuMargin = "100px"
            Case LCase("Setup")
                sImageIcon = "setup_small.png"
                menuMargin = "85px"
            Case LCase("Create")
                sImageIcon = "create_small.png"
                menuMargin = "90px"
            Case LCase(sCertName)
                sImageIcon = "process_small.png"
                menuMargin = "125px"
            Case LCase("FieldTraining")
                sImageIcon = "fto_small.png"
                menuMargin = "150px"
        End Select

        sb.Append(vbTab & "    <table class='menulink'  cellpadding='0' cellspacing='0' border='0' width = '" & frmPageWidthSub & "'>" & vbCr)
        sb.Append(vbTab & "    <tr valign = 'top'><td>" & vbCr)
        sb.Append(vbTab & "    <div id='menu'>" & vbCr)

        ' On the dashboard the menu is made invisible, so RenderControl below writes nothing for
        ' it and no section icon is emitted; the arrow image is still written.
        If LCase(sSubDesc) = LCase("Dashboard") Then
            headerRadMenu.Visible = False
        Else
            headerRadMenu.Visible = True
            sb.Append("   <div style='float:left; margin-left: 10px; margin-top: 5px;'> <img id='imgHome' src='" & SessionCompany.CompanyURL & "/Home2/images/" & sImageIcon & "' align='middle' border='0' /></div>" & vbCr)
        End If
        sb.Append("     <ul id='navRadMenu' style='float:left; padding:0px; margin-top:0px;margin-bottom:0px;'>" & vbCr)
        ' The StringWriter wraps the same StringBuilder, so the rendered menu markup is appended
        ' in place between the list tags.
        Using sw As New StringWriter(sb)
            Using htmlTW As New HtmlTextWriter(sw)
                ' render RadMenu
                headerRadMenu.RenderControl(htmlTW)
                ' Hidden after rendering so the form's own render pass skips the copy added to
                ' pForm.
                headerRadMenu.Visible = False
            End Using
        End Using
        sb.Append(vbTab & "    </ul>" & vbCr)
        ' Absolutely positioned arrow; its left padding comes from menuMargin so it lines up with
        ' the end of the section label.
        sb.Append("     <div style='padding-left: " & menuMargin & "; position: absolute; z-index: 3000; margin-top: 9px;'> <img id='imgScroll' src='" & SessionCompany.CompanyURL & "/Home2/images/down_arrow.png' align='middle' border='0' /></div>" & vbCr)
        sb.Append(vbTab & "    <div style='float:right; margin-right:10px;color:#ffffff;font-family:Verdana;font-weight:bold;font-size: 13px;'><span style='float:left; margin: 6px 5px 0 0;'><img src='" & SessionCompany.CompanyURL & "/Home2/images/" & sUserIcon & "' title='User' align='middle' border='0' /></span> " & vbCr)
        ' The user name comes from the database or the session login type and is HTML-encoded
        ' before output.
        sb.Append("     <span class='loginUser' style='float:left; margin-top: 5px;'> " + HttpUtility.HtmlEncode(sUser) + " </span> " & vbCr)
        ' Same session guard as the roles query, plus a check that the roles menu was actually
        ' built during this call.
        If SessionCompany.StudentId <> String.Empty And SessionCompany.RoleId <> String.Empty And IsNumeric(SessionCompany.RoleId) And Not IsNothing(rolesRadMenu) Then
            Using sw As New StringWriter(sb)
                Using htmlTW As New HtmlTextWriter(sw)
                    ' render RadMenu
                    rolesRadMenu.RenderControl(htmlTW)
                    rolesRadMenu.Visible = False
                End Using
            End Using
            sb.Append("     <div style='float:left; z-index: 3000; margin-top: 9px;'> <img id='imgRoleScroll' src='" & SessionCompany.CompanyURL & "/Home2/images/down_arrow.png' align='middle' border='0' /></div>" & vbCr)
        End If
        ' Logout link, also routed through Forward.aspx under the company URL.
        sb.Append("     <span style='float:left; margin-top: 5px; padding-left:10px;'><a href='Forward.aspx?Forward=" & SessionCompany.CompanyURL & "/StudentAccessPath2/Logout.aspx'><img title='Log Out' src='" & SessionCompany.CompanyURL & "/Home2/images/logout.png' align='middle' border='0'/></a> </span> " & vbCr)
        sb.Append("     </div> " & vbCr)
        sb.Append("     </div>" & vbCr)
        sb.Append(vbTab & "    </td></tr>" & vbCr)
        sb.Append("     </table>" & vbCr)
        Return sb.ToString()

    End Function

    ''' <summary>
    ''' Counts the rows in tblRoles_RolePermissions that match the permission name, the session
    ''' login type used as role name, and the company. Concatenating with "" turns a Nothing
    ''' argument into an empty string.
    ''' </summary>
    Private Function PermissionExists(ByVal RolePermission As Object) As Boolean
        Dim cn3 As New SqlConnection(strConnection)
        Dim cmd3
        ' Uses its own connection, so it does not disturb the shared cn1 and cmd1.
        cmd3 = cn3.CreateCommand()

        Dim sExists As String = Nothing
        cn3.Open()
        Try
        cmd3.commandtext = "SELECT count(1) FROM tblRoles_RolePermissions WHERE PermissionName = @PermissionName and RoleName = @RoleName and CompanyId = @CompanyId"
        cmd3.Parameters.AddWithValue("@PermissionName", RolePermission & "")
        cmd3.Parameters.AddWithValue("@RoleName", SessionCompany.LoginType & "")
        cmd3.Parameters.AddWithValue("@CompanyId", SessionCompany.CompanyID)
        Dim dr1 As SqlDataReader
        dr1 = cmd3.ExecuteReader

        While dr1.Read()
            sExists = dr1.Item(0).ToString()
        End While

        dr1.Close()
        Finally
            cn3.Close()
        End Try

        ' sExists holds the count as text and is converted to a number for the comparison, so "0"
        ' returns False and "3" returns True.
        If sExists > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Runs the given SQL text unchanged on a new connection and returns the first column of the
    ''' last row read, as a string. It returns Nothing when there are no rows, and a database NULL
    ''' becomes an empty string through ToString.
    ''' </summary>
    Function GetValue(ByVal SQL As String) As Object

        Dim cn3 As New SqlConnection(strConnection)
        Dim cmd3
        Dim dr2 As SqlDataReader
        cmd3 = cn3.CreateCommand()

        Dim iTemp As String = Nothing
        cn3.Open()
        Try
        cmd3.commandtext = SQL
        dr2 = cmd3.ExecuteReader

        While dr2.Read()
            iTemp = dr2.Item(0).ToString()
        End While

        dr2.Close()
        Finally
            cn3.Close()
        End Try

        Return iTemp

    End Function

    ''' <summary>
    ''' Resets every child of the top item to visible, bold, 118px wide and enabled. When a match
    ''' was found, the top item takes that child's label and the child is hidden, so the current
    ''' section is not offered in its own dropdown. For example, "Content" shows as the top label
    ''' and the dropdown lists the other sections.
    ''' </summary>
    Private Sub bindMenu(ByVal rmItem As RadMenuItem, ByVal rm As RadMenu)
        For Each rItem As RadMenuItem In (rm.Items(0).Items)
            rItem.Visible = True
            rItem.Font.Bold = True
            rItem.Width = Unit.Pixel(118)
            rItem.Enabled = True
        Next
        If (Not IsNothing(rmItem)) Then
            rm.Items(0).Text = rmItem.Text
            ' Children sit at level 1, so the Else branch is the usual path; the level-0 branch
            ' looks up the text through the headerRadMenu field.
            If rmItem.Level = 0 Then
                headerRadMenu.Items(0).Items.FindItemByText(rm.Items(0).Text).Visible = False
            Else
                rmItem.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as bindMenu for the roles dropdown, except that each child's width comes from
    ''' its text length and the selected role is shown in parentheses, e.g. "(Manager)".
    ''' </summary>
    Private Sub bindRolesMenu(ByVal rmItem As RadMenuItem, ByVal rm As RadMenu)

        For Each rItem As RadMenuItem In (rm.Items(0).Items)
            ' Up to 10 characters gives 115px, 11 to 15 gives length*10 (12 gives 120), and above
            ' 15 gives length*9 (20 gives 180). The text is HTML-encoded, so an "&" counts as the
            ' five characters of "&amp;".
            Dim tItemWidth As Integer = rItem.Text.Length
            If (rItem.Text.Length > 10 And rItem.Text.Length <= 15) Then
                tItemWidth = rItem.Text.Length * 10
            ElseIf (rItem.Text.Length > 15) Then
                tItemWidth = rItem.Text.Length * 9
            Else
                tItemWidth = 115
            End If
            rItem.Visible = True
            rItem.Font.Bold = True
            rItem.Width = Unit.Pixel(tItemWidth)
            rItem.Enabled = True
        Next
        If (Not IsNothing(rmItem)) Then
            rm.Items(0).Text = "(" & rmItem.Text & ")"
            If rmItem.Level = 0 Then
                ' Looks up the parenthesised text through the rolesRadMenu field, not the rm
                ' argument.
                rolesRadMenu.Items(0).Items.FindItemByText(rm.Items(0).Text).Visible = False
            Else
                rmItem.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs for each new instance: it reads the connection string and prepares the shared
    ''' connection and command without opening the connection. A missing "AdminDBConnectionString"
    ''' entry makes ConnectionStrings return Nothing, and reading ConnectionString then throws.
    ''' </summary>
    Public Sub New()

        'Specify connection string
        strConnection = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
        cn1 = New SqlConnection(strConnection)
        cmd1 = cn1.CreateCommand()
    End Sub

End Class
