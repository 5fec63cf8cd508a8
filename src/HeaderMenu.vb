Imports Telerik.Web.UI
Imports System.Web
Imports System.Web.UI
Imports System.Drawing
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Xml.Serialization
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration
''' <summary>
''' Page-derived helper for the admin pages. It turns the stored theme into an inline style block,
''' rewrites the user's current role row, refreshes session settings, and joins the style block to
''' the header markup. The class-level connection, command and reader are shared by the V2 and
''' AssignAllRolesAndThemes methods of one instance, so each of those must close what it opens
''' before another one runs.
''' </summary>
Public Class HeaderMenu
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Read when the instance is constructed. If the AdminDBConnectionString entry is absent from
    ''' configuration, ConnectionStrings returns Nothing and construction fails with a
    ''' NullReferenceException before any method is called.
    ''' </summary>
    Dim strConnection As String = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
    ''' <summary>
    ''' Created closed. WriteStyleSheetsAdminV2 and the AssignAllRolesAndThemes methods each open it
    ''' and close it again. Opening it while it is still open throws InvalidOperationException, so
    ''' every path that opens it has to reach a Close before the next method on the same instance
    ''' runs.
    ''' </summary>
    Dim cn1 As New SqlConnection(strConnection)
    ''' <summary>
    ''' Declared without a type at class level, where local type inference does not apply, so cmd1
    ''' is an Object and every call on it is late-bound. That is why lowercase names such as
    ''' commandtext resolve at run time, and why this file needs Option Strict Off. The command
    ''' stays bound to cn1 for the life of the instance, and its parameter list carries over between
    ''' calls. That is the reason for the Parameters.Clear before each reuse.
    ''' </summary>
    Dim cmd1 = cn1.CreateCommand()
    ''' <summary>
    ''' Shared reader slot. Only WriteStyleSheetsAdminV2 uses it, because WriteStyleSheetsAdmin
    ''' declares a local of the same name.
    ''' </summary>
    Dim dr1 As SqlDataReader

    ''' <summary>
    ''' Header layouts a caller can name when asking for a header. The numbers are fixed explicitly
    ''' at 0 and 1.
    ''' </summary>
    Public Enum HeaderTypeName
        ''' <summary>
        ''' OldMenuWithImage is 0. A HeaderTypeName field or variable that is never assigned also
        ''' holds 0, so it reads as OldMenuWithImage until something sets it.
        ''' </summary>
        OldMenuWithImage = 0
        ''' <summary>
        ''' PullDownMenu is 1. The numbers are written out, so reordering or inserting members does
        ''' not change what a stored or passed number means. Callers that save the value as an
        ''' integer keep getting the same layout.
        ''' </summary>
        PullDownMenu = 1
    End Enum

    ''' <summary>
    ''' Builds the inline style block for an admin page. It uses the theme row for the user's role,
    ''' or the company's 'all' row when the role has none. Every ByRef argument is an output: width
    ''' and height restart at 900 and 800, and the four table colours restart at the defaults below,
    ''' whatever the caller passed in. frmPageTitleSub and frmAppearInnerTableWidthSub are not
    ''' reset, so the caller's values survive unless the theme row supplies a non-null one. There is
    ''' no Catch, so a database error propagates to the caller.
    ''' </summary>
    Public Function WriteStyleSheetsAdmin(ByRef frmAppearPageWidthSub As Short, _
                                     ByRef frmAppearPageHeightSub As Short, _
                                     ByRef frmAppearInnerTableWidthSub As String, _
                                     ByVal frmPrinter As String, _
                                     ByRef frmPageTitleSub As String, _
                                     ByRef AppearTableBgColor As String, _
                                     ByRef AppearTableTitleBgColor As String, _
                                         ByRef AppearTableLineInverseColor As String, _
                                         ByRef AppearTableTitleTextColor As String, _
                                     ByVal sLoginType As String _
                                     ) As String
        ' Width and height start from fixed defaults rather than the caller's values, and a theme
        ' row can replace them below. The width reaches the div#menu rule in pixels: 900 gives
        ' width: 900px;.
        frmAppearPageWidthSub = 900
        ' The height default of 800 is not written into any rule of the style block. It only
        ' returns to the caller through the ByRef argument, and DisplayV2 and DisplayV3 pass it on
        ' to the header writer.
        frmAppearPageHeightSub = 800

        Dim cn As Connection
        ' This default already carries its '#'. FontColor is not in the list of colours that get a
        ' '#' added later, so a theme FontColor must be stored with its own '#' to be read as a
        ' hex colour.
        Dim AppearFontColor As String = "#678197"
        Dim AppearHelpTextColor As String = "000080"
        ' AppearFontSize is declared without a value. The Defaults block below assigns it before
        ' the database lookup runs, so every later read, in either theme branch or in the CSS,
        ' sees a string and never Nothing.
        Dim AppearFontSize As String
        Dim AppearFontFamily As String
        ' The page bar and page background defaults are stored without '#'. The prefixing step
        ' further down adds it, so BBD9BB becomes #BBD9BB.
        Dim AppearPageBarColor As String = "BBD9BB"
        Dim AppearPageBgColor As String = "B4B4A4"
        Dim AppearHelpBgColor As String
        Dim AppearMenuBgColor As String
        ' strPageTitleSub accumulates the returned markup. Each & builds a new String from the old
        ' one plus the added text, and the final value after the closing style tag is what the
        ' method returns.
        Dim strPageTitleSub As String
        Dim AppearMenuFontSize As String
        Dim AppearMenuFontFamily As String
        Dim AppearMenuFontColor As String
        Dim AppearMenuFontHoverColor As String
        Dim AppearMenuHoverBackgroundColor As String
        Dim AppearCourseTitleLinkColor As String
        Dim AppearCourseTitleLinkHoverColor As String
        Dim AppearBorderColor As String
        Dim AppearMenuSelectedFontColor As String
        Dim AppearMenuSelectedBackgroundColor As String
        Dim AppearMenuTextAlign As String
        Dim AppearMenuTextLetterSpacing As String

        ' Defaults
        AppearTableBgColor = "#FFFFFF"
        ' The four table colours are ByRef outputs. Setting them here means the caller gets these
        ' defaults back whenever no theme row, or a null column, overrides them.
        AppearTableTitleBgColor = "#F4F9FE"
        AppearTableLineInverseColor = "#FFFFFF"
        AppearTableTitleTextColor = "#000000"
        AppearFontSize = "x-small"
        ' verdana is the body font family unless the theme row sets FontFamily. The BODY, TD and A
        ' rules write it with arial as the fallback, as font-family: verdana, arial.
        AppearFontFamily = "verdana"
        AppearMenuFontSize = "x-small"
        ' The menu font family default is written with no fallback, as font-family:verdana; in
        ' every menulink rule and, in WriteStyleSheetsAdminV2, in the menuItem and loginUser
        ' rules.
        AppearMenuFontFamily = "verdana"
        ' The menu font and menu hover font colours get a '#' added later. The menu background,
        ' border and selected background colours are written into the CSS exactly as held here or
        ' in the theme, so 6C6C6C reaches the style block as 6C6C6C.
        AppearMenuFontColor = "003399"
        ' FFFFCC becomes #FFFFCC in the prefixing step. It is the hover background of menulink and
        ' menulink_wide buttons, and the hover text colour of student Topnav links.
        AppearMenuFontHoverColor = "FFFFCC"
        ' This default already carries its '#'. MenuHoverBackgroundColor is not in the list of
        ' colours that get a '#' added, so, as with FontColor, a theme value for it must hold its
        ' own '#' to be read as a hex colour.
        AppearMenuHoverBackgroundColor = "#003333"
        ' 003399 becomes #003399 in the prefixing step, as does any theme CourseTitleLinkColor
        ' stored without a '#'.
        AppearCourseTitleLinkColor = "003399"
        AppearCourseTitleLinkHoverColor = "99CC00"
        ' A colour name works here because this value never gets a '#' added. It reaches the
        ' menulinkSelected rules as color:white and the student selectedlink rule as Color:white.
        AppearMenuSelectedFontColor = "white"
        AppearMenuSelectedBackgroundColor = "6C6C6C"
        AppearHelpBgColor = "white"
        ' Left is written straight into text-align. CSS keywords ignore letter case, so Left
        ' behaves the same as left.
        AppearMenuTextAlign = "Left"
        ' 0.1pt of extra space between the letters of every menulink label. The theme's
        ' MenuTextLetterSpacing column replaces it with whatever CSS length is stored.
        AppearMenuTextLetterSpacing = "0.1pt"
        AppearBorderColor = "CDCDCD"
        ' 6C6C6C is the menulink background unless a role row's MenuBgColor, or either row's
        ' MenuBackgroundColor, replaces it. It also fills the active Topnav item for students.
        AppearMenuBgColor = "6C6C6C"

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Instantiate SQL variables
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim sLoginTypeModified As String = String.Empty

        cn = New Connection
        ' These locals hide the class fields cn1, cmd1, dr1 and strConnection. This method
        ' therefore opens its own connection and never touches the one shared by the other methods
        ' of the instance.
        Dim cn1 As SqlConnection
        ' This local cmd1 is a typed SqlCommand. Unlike the class-level Object field of the same
        ' name, its members are bound at compile time, so names here must match the SqlCommand
        ' members exactly.
        Dim cmd1 As SqlCommand
        Dim strConnection = String.Empty
        ' dr1 starts as Nothing. The Finally relies on that to tell whether a reader was ever
        ' opened before something failed.
        Dim dr1 As SqlDataReader
        ' Despite its name, this holds SQL text. It is reused for the company-wide fallback query
        ' in the Else branch.
        Dim ThemePlaceHolderName As String = String.Empty

        ' Role names are matched without regard to case and mapped to the names stored in
        ' tblTheme.ThemeAssign: dept becomes Department and admin becomes Administrator. Any other
        ' value, such as Student, passes through unchanged and must match the stored ThemeAssign
        ' as the database compares it.
        If LCase(sLoginType) = LCase("Dept") Then
            sLoginTypeModified = "Department"
        ElseIf LCase(sLoginType) = LCase("Admin") Then
            sLoginTypeModified = "Administrator"
        Else
            ' Any other role, such as Student, is used as the caller typed it. Whether its letter
            ' case matters depends on how the database compares ThemeAssign.
            sLoginTypeModified = sLoginType
        End If

        ' There is no ORDER BY. When several rows share the same ThemeAssign and CompanyId, only
        ' the first row the server returns is used, and which one that is can vary.
        ThemePlaceHolderName = "SELECT * From tblTheme Where ThemeAssign = @RealName and CompanyId = @CompanyId"
        ' This is the same configuration entry the class field reads. It is read again so that
        ' this method's connection stays independent of the instance's shared cn1.
        strConnection = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
        ' A new connection is created on each call. It starts closed and is opened inside the Try
        ' below, so the Finally is the one place it gets closed.
        cn1 = New SqlConnection(strConnection)
        ' The command is bound to the local connection and carries the role query text.
        cmd1 = New SqlCommand(ThemePlaceHolderName, cn1)
        ' The parameter name is given without '@'. SqlClient adds the prefix, so the value binds
        ' to @RealName in the query, and AddWithValue sends the String as NVarChar.
        cmd1.Parameters.AddWithValue("RealName", sLoginTypeModified)
        ' SessionCompany.CompanyID scopes the theme to the current company, so the session must
        ' hold it before this method runs.
        cmd1.Parameters.AddWithValue("CompanyId", SessionCompany.CompanyID)
        ' The Try starts before Open. A failed Open still reaches the Finally, where dr1 is still
        ' Nothing, so only the connection close runs there.
        Try
        cn1.Open()
        ' While this reader is open, its connection cannot run another command. The Else branch
        ' therefore closes it before the fallback query.
        dr1 = cmd1.ExecuteReader()
        ' Only one row is read. A role row that exists but has every column null still counts as
        ' found, so the company's 'all' row is not consulted and the defaults stand.
        If dr1.Read() Then
            ' The reader's indexer returns Object, and the assignment converts it to String at run
            ' time. This implicit conversion compiles only because the file does not use Option
            ' Strict On.
            If Not IsDBNull(dr1("PageTitle")) Then
                ' Each column is copied only when it is not null, so a partly filled theme keeps
                ' the defaults for the rest. The page title goes back to the caller through the
                ' ByRef argument.
                frmPageTitleSub = dr1("PageTitle")
            End If
            If Not IsDBNull(dr1("PageWidth")) Then
                ' PageWidth and PageHeight are narrowed to Short by implicit conversion. A stored
                ' value outside -32768 to 32767 throws OverflowException here. The Finally
                ' further down still closes the reader and connection when any read throws.
                frmAppearPageWidthSub = dr1("PageWidth")
            End If
            ' PageHeight is narrowed to Short in the same way as PageWidth and throws the same
            ' OverflowException for a value outside -32768 to 32767.
            If Not IsDBNull(dr1("PageHeight")) Then
                frmAppearPageHeightSub = dr1("PageHeight")
            End If
            ' PageBarColor fills the ul#navRadMenu bar below. In WriteStyleSheetsAdminV2 it fills
            ' the RadMenu background instead.
            If Not IsDBNull(dr1("PageBarColor")) Then
                ' A stored value without '#' is prefixed after the lookup, so 336699 ends up as
                ' background:#336699; in the ul#navRadMenu bar rule.
                AppearPageBarColor = dr1("PageBarColor")
            End If
            If Not IsDBNull(dr1("HelpTextColor")) Then
                AppearHelpTextColor = dr1("HelpTextColor")
            End If
            If Not IsDBNull(dr1("InnerTableWidth")) Then
                ' InnerTableWidth flows back only through the ByRef argument. Nothing in the
                ' generated CSS uses it.
                frmAppearInnerTableWidthSub = dr1("InnerTableWidth")
            End If
            If Not IsDBNull(dr1("PageBgColor")) Then
                ' PageBgColor becomes the BODY background unless PrinterFriendly is plain.
                AppearPageBgColor = dr1("PageBgColor")
            End If
            If Not IsDBNull(dr1("MenuBgColor")) Then
                ' In this branch MenuBgColor sets the menulink background. The later
                ' MenuBackgroundColor column sets the same variable and takes over when it is not
                ' null.
                AppearMenuBgColor = dr1("MenuBgColor")
            End If
            If Not IsDBNull(dr1("TableBgColor")) Then
                ' Table colours go back to the caller through the ByRef arguments and also into
                ' the GridView, #Contemp and radgridclass rules.
                AppearTableBgColor = dr1("TableBgColor")
            End If
            ' TableTitleBgColor is the header background for GridViewHeaderStyle, #Contemp th, and
            ' the RadGrid header, filter row, edit row and pager. It also fills
            ' .panelleftgridcolor.
            If Not IsDBNull(dr1("TableTitleBgColor")) Then
                AppearTableTitleBgColor = dr1("TableTitleBgColor")
            End If
            ' TableLineInverseColor fills alternating rows: GridViewAlternatingRowStyle, #Contemp
            ' TR.inverse_line and RadGrid rgAltRow.
            If Not IsDBNull(dr1("TableLineInverseColor")) Then
                AppearTableLineInverseColor = dr1("TableLineInverseColor")
            End If
            ' TableTitleTextColor is the header text colour for GridView headers and their links,
            ' #Contemp th, and RadGrid headers and their links.
            If Not IsDBNull(dr1("TableTitleTextColor")) Then
                AppearTableTitleTextColor = dr1("TableTitleTextColor")
            End If
            ' CourseTitleLinkColor gets a '#' added when it is stored without one, the same as the
            ' link hover colour below.
            If Not IsDBNull(dr1("CourseTitleLinkColor")) Then
                AppearCourseTitleLinkColor = dr1("CourseTitleLinkColor")
            End If
            If Not IsDBNull(dr1("CourseTitleLinkHoverColor")) Then
                AppearCourseTitleLinkHoverColor = dr1("CourseTitleLinkHoverColor")
            End If
            If Not IsDBNull(dr1("FontSize")) Then
                ' FontSize is read here but replaced by Small before any rule is written.
                AppearFontSize = dr1("FontSize")
            End If
            If Not IsDBNull(dr1("FontFamily")) Then
                ' FontFamily becomes the first font in BODY, TD and A, with arial as the fallback.
                ' For example, tahoma gives font-family: tahoma, arial.
                AppearFontFamily = dr1("FontFamily")
            End If
            If Not IsDBNull(dr1("FontColor")) Then
                ' FontColor colours #Contemp and divOrganizationParentChild cells and form fields.
                ' It gets no '#' added, so the stored value must already be valid CSS.
                AppearFontColor = dr1("FontColor")
            End If
            If Not IsDBNull(dr1("MenuFontSize")) Then
                AppearMenuFontSize = dr1("MenuFontSize")
            End If
            If Not IsDBNull(dr1("MenuFontFamily")) Then
                ' MenuFontFamily applies to the menulink classes with no fallback font appended.
                AppearMenuFontFamily = dr1("MenuFontFamily")
            End If
            ' MenuFontColor is the text colour of menulink buttons, of student Topnav active links
            ' and of #Contemp noborder cells. A '#' is added when it is missing.
            If Not IsDBNull(dr1("MenuFontColor")) Then
                AppearMenuFontColor = dr1("MenuFontColor")
            End If
            ' MenuFontHoverColor becomes the background of a hovered menulink, and the text colour
            ' of a hovered Topnav link for students.
            If Not IsDBNull(dr1("MenuFontHoverColor")) Then
                AppearMenuFontHoverColor = dr1("MenuFontHoverColor")
            End If
            If Not IsDBNull(dr1("MenuHoverBackgroundColor")) Then
                ' Used only by the student Topnav hover rule.
                AppearMenuHoverBackgroundColor = dr1("MenuHoverBackgroundColor")
            End If
            If Not IsDBNull(dr1("MenuTextAlign")) Then
                ' MenuTextAlign and MenuTextLetterSpacing go straight into text-align and
                ' letter-spacing, so stored values must be valid CSS, as the defaults Left and
                ' 0.1pt are.
                AppearMenuTextAlign = dr1("MenuTextAlign")
            End If
            If Not IsDBNull(dr1("MenuTextLetterSpacing")) Then
                AppearMenuTextLetterSpacing = dr1("MenuTextLetterSpacing")
            End If
            If Not IsDBNull(dr1("MenuBorderColor")) Then
                ' The MenuBorderColor column sets the border of every menulink rule below.
                AppearBorderColor = dr1("MenuBorderColor")
            End If
            If Not IsDBNull(dr1("MenuBackgroundColor")) Then
                ' This is read after MenuBgColor and sets the same variable, so it wins when both
                ' are non-null. For example, MenuBgColor #112233 with MenuBackgroundColor #445566
                ' gives menulink backgrounds of #445566.
                AppearMenuBgColor = dr1("MenuBackgroundColor")
            End If
            ' MenuSelectedFontColor colours the text of menulinkSelected buttons and, for
            ' students, Topnav selectedlink items. No '#' is added, so a named colour or a hex
            ' value with its own '#' is needed.
            If Not IsDBNull(dr1("MenuSelectedFontColor")) Then
                AppearMenuSelectedFontColor = dr1("MenuSelectedFontColor")
            End If
            ' MenuSelectedBackgroundColor fills the menulinkSelected and menulinkSelected_wide
            ' buttons and, for students, the Topnav selectedlink item.
            If Not IsDBNull(dr1("MenuSelectedBackgroundColor")) Then
                AppearMenuSelectedBackgroundColor = dr1("MenuSelectedBackgroundColor")
            End If
        Else
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'CLOSE READER
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            dr1.Close()
            ' The first reader has to be closed before the same connection can run another
            ' command. The connection is also closed and reopened, so the 'all' query starts on a
            ' fresh open.
            cn1.Close()
            ' Fallback to the company-wide theme stored under ThemeAssign 'all'. It is reached
            ' only when no row exists for the role name, and it is never merged with a partial
            ' role row.
            ThemePlaceHolderName = "SELECT * From tblTheme Where ThemeAssign = 'all' and CompanyId = @CompanyId"
            ' A new command is built on the same local connection. Only @CompanyId is needed,
            ' because the role is the literal 'all'.
            cmd1 = New SqlCommand(ThemePlaceHolderName, cn1)
            ' The company is taken from the session again, so the role query and the fallback
            ' query always use the same company value.
            cmd1.Parameters.AddWithValue("CompanyId", SessionCompany.CompanyID)
            ' Reopens the connection closed a few lines up. The Finally closes it again after this
            ' reader.
            cn1.Open()
            ' The fallback reader replaces the closed role reader in dr1, so the Finally closes
            ' this one.
            dr1 = cmd1.ExecuteReader()
            ' Only the first 'all' row is read. Null columns keep the defaults, not any role
            ' values, because the role branch was never taken.
            If dr1.Read() Then
                ' With no role row, the 'all' row is the only source of a page title. A null here
                ' leaves the caller's title as it was passed in.
                If Not IsDBNull(dr1("PageTitle")) Then
                    frmPageTitleSub = dr1("PageTitle")
                End If
                If Not IsDBNull(dr1("PageWidth")) Then
                    ' The 'all' row's PageWidth is narrowed to Short exactly as in the role
                    ' branch.
                    frmAppearPageWidthSub = dr1("PageWidth")
                End If
                If Not IsDBNull(dr1("PageHeight")) Then
                    ' PageHeight from the 'all' row goes back only through the ByRef argument, as
                    ' in the role branch.
                    frmAppearPageHeightSub = dr1("PageHeight")
                End If
                If Not IsDBNull(dr1("PageBarColor")) Then
                    AppearPageBarColor = dr1("PageBarColor")
                End If
                If Not IsDBNull(dr1("HelpTextColor")) Then
                    ' The 'all' row's HelpTextColor is read and prefixed with '#' like the role
                    ' value.
                    AppearHelpTextColor = dr1("HelpTextColor")
                End If
                If Not IsDBNull(dr1("InnerTableWidth")) Then
                    ' As in the role branch, the 'all' row's InnerTableWidth returns only through
                    ' the ByRef argument.
                    frmAppearInnerTableWidthSub = dr1("InnerTableWidth")
                End If
                If Not IsDBNull(dr1("PageBgColor")) Then
                    ' The 'all' row's PageBgColor becomes the BODY background unless
                    ' PrinterFriendly is plain.
                    AppearPageBgColor = dr1("PageBgColor")
                End If
                If Not IsDBNull(dr1("MenuBgColor")) Then
                    ' In this 'all' branch MenuBgColor is copied into AppearHelpBgColor, which
                    ' colours the div#menu box, while the role branch copies the same column into
                    ' AppearMenuBgColor. With the 'all' row, the menulink background comes only
                    ' from MenuBackgroundColor or the 6C6C6C default.
                    AppearHelpBgColor = dr1("MenuBgColor")
                End If
                If Not IsDBNull(dr1("TableBgColor")) Then
                    ' From here the four table colours from the 'all' row flow back to the caller
                    ' through the ByRef arguments, just as the role row's would.
                    AppearTableBgColor = dr1("TableBgColor")
                End If
                ' Table columns are read in a different order here than in the role branch. The
                ' order does not matter, because each column sets its own variable.
                If Not IsDBNull(dr1("TableLineInverseColor")) Then
                    AppearTableLineInverseColor = dr1("TableLineInverseColor")
                End If
                If Not IsDBNull(dr1("TableTitleBgColor")) Then
                    AppearTableTitleBgColor = dr1("TableTitleBgColor")
                End If
                If Not IsDBNull(dr1("TableTitleTextColor")) Then
                    AppearTableTitleTextColor = dr1("TableTitleTextColor")
                End If
                If Not IsDBNull(dr1("CourseTitleLinkColor")) Then
                    AppearCourseTitleLinkColor = dr1("CourseTitleLinkColor")
                End If
                If Not IsDBNull(dr1("CourseTitleLinkHoverColor")) Then
                    AppearCourseTitleLinkHoverColor = dr1("CourseTitleLinkHoverColor")
                End If
                If Not IsDBNull(dr1("FontSize")) Then
                    AppearFontSize = dr1("FontSize")
                End If
                If Not IsDBNull(dr1("FontFamily")) Then
                    ' The 'all' row's FontFamily becomes the first family in BODY, TD and A, ahead
                    ' of arial.
                    AppearFontFamily = dr1("FontFamily")
                End If
                If Not IsDBNull(dr1("FontColor")) Then
                    ' FontColor from the 'all' row is written without a '#' being added, so it
                    ' must already be valid CSS, as in the role branch.
                    AppearFontColor = dr1("FontColor")
                End If
                If Not IsDBNull(dr1("MenuFontSize")) Then
                    AppearMenuFontSize = dr1("MenuFontSize")
                End If
                If Not IsDBNull(dr1("MenuFontFamily")) Then
                    AppearMenuFontFamily = dr1("MenuFontFamily")
                End If
                If Not IsDBNull(dr1("MenuFontColor")) Then
                    ' The 'all' row's MenuFontColor colours menulink text and gets a '#' added if
                    ' it is missing.
                    AppearMenuFontColor = dr1("MenuFontColor")
                End If
                If Not IsDBNull(dr1("MenuFontHoverColor")) Then
                    ' MenuFontHoverColor from the 'all' row becomes the menulink hover background
                    ' and the student Topnav hover text.
                    AppearMenuFontHoverColor = dr1("MenuFontHoverColor")
                End If
                If Not IsDBNull(dr1("MenuHoverBackgroundColor")) Then
                    ' MenuHoverBackgroundColor from the 'all' row is used only by the student
                    ' Topnav hover rule, and no '#' is added to it.
                    AppearMenuHoverBackgroundColor = dr1("MenuHoverBackgroundColor")
                End If
                If Not IsDBNull(dr1("MenuTextAlign")) Then
                    AppearMenuTextAlign = dr1("MenuTextAlign")
                End If
                If Not IsDBNull(dr1("MenuTextLetterSpacing")) Then
                    AppearMenuTextLetterSpacing = dr1("MenuTextLetterSpacing")
                End If
                If Not IsDBNull(dr1("MenuBorderColor")) Then
                    ' The 'all' row's MenuBorderColor becomes the border of every menulink rule,
                    ' written exactly as stored.
                    AppearBorderColor = dr1("MenuBorderColor")
                End If
                If Not IsDBNull(dr1("MenuBackgroundColor")) Then
                    AppearMenuBgColor = dr1("MenuBackgroundColor")
                End If
                If Not IsDBNull(dr1("MenuSelectedFontColor")) Then
                    ' The 'all' row's selected font colour is written without a '#' being added,
                    ' like the role value.
                    AppearMenuSelectedFontColor = dr1("MenuSelectedFontColor")
                End If
                If Not IsDBNull(dr1("MenuSelectedBackgroundColor")) Then
                    AppearMenuSelectedBackgroundColor = dr1("MenuSelectedBackgroundColor")
                End If
            End If
        End If
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'CLOSE READER
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Finally
        ' Close on a reader that is already closed has no effect. This covers the case where the
        ' fallback ExecuteReader threw and dr1 still refers to the closed role reader.
        If dr1 IsNot Nothing Then dr1.Close()
        ' Both branches reach this point. It closes whichever reader ended up open, role or
        ' fallback, and the connection with it.
        cn1.Close()
        End Try

        ' Any FontSize or MenuFontSize read from the theme is replaced here. Every font-size
        ' written below is therefore Small, and the theme's size columns have no effect on the
        ' output.
        AppearFontSize = "Small"
        AppearMenuFontSize = "Small"

        ' Adds a '#' to colours stored as bare hex, so 000080 becomes #000080. A value already
        ' starting with '#' is left as it is. Only the colours checked in this run are normalised.
        If Left(AppearHelpTextColor, 1) <> "#" Then
            AppearHelpTextColor = "#" & AppearHelpTextColor
        End If

        ' The page background default B4B4A4 becomes #B4B4A4 here. A theme value that already
        ' starts with '#', such as #CCCCCC, passes unchanged.
        If Left(AppearPageBgColor, 1) <> "#" Then
            AppearPageBgColor = "#" & AppearPageBgColor
        End If

        If Left(AppearHelpBgColor, 1) <> "#" Then
            AppearHelpBgColor = "#" & AppearHelpBgColor
        End If

        If Left(AppearPageBarColor, 1) <> "#" Then
            AppearPageBarColor = "#" & AppearPageBarColor
        End If

        ' The table defaults already carry '#', so this step only changes theme values stored
        ' without one. For example, EEEEEE becomes #EEEEEE.
        If Left(AppearTableBgColor, 1) <> "#" Then
            AppearTableBgColor = "#" & AppearTableBgColor
        End If

        If Left(AppearTableLineInverseColor, 1) <> "#" Then
            AppearTableLineInverseColor = "#" & AppearTableLineInverseColor
        End If

        If Left(AppearTableTitleBgColor, 1) <> "#" Then
            AppearTableTitleBgColor = "#" & AppearTableTitleBgColor
        End If

        If Left(AppearTableTitleTextColor, 1) <> "#" Then
            AppearTableTitleTextColor = "#" & AppearTableTitleTextColor
        End If

        If Left(AppearCourseTitleLinkColor, 1) <> "#" Then
            AppearCourseTitleLinkColor = "#" & AppearCourseTitleLinkColor
        End If

        If Left(AppearCourseTitleLinkHoverColor, 1) <> "#" Then
            AppearCourseTitleLinkHoverColor = "#" & AppearCourseTitleLinkHoverColor
        End If

        ' With the default, 003399 becomes #003399, the text colour of every menulink button.
        If Left(AppearMenuFontColor, 1) <> "#" Then
            AppearMenuFontColor = "#" & AppearMenuFontColor
        End If

        ' FFFFCC becomes #FFFFCC, which is the menulink hover background and the student Topnav
        ' hover text colour.
        If Left(AppearMenuFontHoverColor, 1) <> "#" Then
            AppearMenuFontHoverColor = "#" & AppearMenuFontHoverColor
        End If

        ' The result opens with blank lines and an HTML comment banner ahead of the <style> tag,
        ' so it can only be inserted into HTML markup, not served as a .css file.
        strPageTitleSub = vbCr
        strPageTitleSub = strPageTitleSub & vbCr
        ' The banner lines are HTML comments, so the browser shows nothing for them. Each is
        ' tab-indented and ends with a carriage return only.
        strPageTitleSub = strPageTitleSub & vbTab & "<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''  -->" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "<!-- Style Sheets  -->" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''  -->" & vbCr
        strPageTitleSub = strPageTitleSub & vbCr
        ' Single quotes around text/css are valid HTML attribute quoting. Everything from here up
        ' to the closing style tag is read as CSS.
        strPageTitleSub = strPageTitleSub & vbTab & "<style type='text/css'>" & vbCr

        ' The GridView row, alternating row and header classes take the same four table colours
        ' that go back through the ByRef arguments. Page code that colours grids itself therefore
        ' matches this sheet.
        strPageTitleSub = strPageTitleSub & ".GridViewRowStyle {background-color: " & AppearTableBgColor & ";}" & vbCr
        ' Row cells get a 1px white right border as a column divider. The left, top and bottom
        ' widths are 0, and the padding is 5px at the top and 10px at the left.
        strPageTitleSub = strPageTitleSub & ".GridViewRowStyle td {border-color:white;border-style:solid;border-left-width:0;border-right-width:1px;border-top-width:0;border-bottom-width:0;padding:5px 0px 0px 10px;}" & vbCr
        ' Alternating rows take AppearTableLineInverseColor. Its default is the same #FFFFFF as
        ' normal rows, so stripes show only when the theme sets a different colour.
        strPageTitleSub = strPageTitleSub & ".GridViewAlternatingRowStyle {background-color:" & AppearTableLineInverseColor & "; }" & vbCr
        strPageTitleSub = strPageTitleSub & ".GridViewAlternatingRowStyle td {border-color:white;border-style:solid;border-left-width:0;border-right-width:1px;border-top-width:0;border-bottom-width:0;padding:5px 0px 0px 10px; }" & vbCr
        ' The header row is 30px tall and bold, in the title text and title background colours.
        strPageTitleSub = strPageTitleSub & ".GridViewHeaderStyle {color:" & AppearTableTitleTextColor & ";background-color:" & AppearTableTitleBgColor & ";font-weight:bold;padding:5px 0px 0px 10px;height:30px;border-color:white;border-left-width:0;border-right-width:1px;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".GridViewHeaderStyle th {border-color:white;border-style:solid;border-left-width:0;border-right-width:1px;padding:0px 5px 0px 5px;border-top-width:0;border-bottom-width:0;}" & vbCr
        ' Header links, such as sort links, take the header text and background colours, so they
        ' do not show in the plain #003399 link colour.
        strPageTitleSub = strPageTitleSub & ".GridViewHeaderStyle a {color:" & AppearTableTitleTextColor & "; background-color:" & AppearTableTitleBgColor & "; font-weight: bold; }" & vbCr

        ' Menu bar box. Its width is the theme PageWidth in pixels, and its background is
        ' AppearHelpBgColor, which only the 'all' row can change from its default.
        strPageTitleSub = strPageTitleSub & " div#menu " & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCr
        ' The Short is turned into text by &, so a theme width of 1024 gives width: 1024px;.
        strPageTitleSub = strPageTitleSub & "         width: " & frmAppearPageWidthSub & "px;" & vbCr
        strPageTitleSub = strPageTitleSub & "         background: " & AppearHelpBgColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr

        ' ul#nav li is written twice. Both blocks apply, and the later margin-right: 3px replaces
        ' the right part of margin:0 from the first block.
        strPageTitleSub = strPageTitleSub & " ul#nav li " & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & "         list-style-type:none;" & vbCr
        strPageTitleSub = strPageTitleSub & "         margin:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "         padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr

        strPageTitleSub = strPageTitleSub & " ul#nav" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        ' The tab list sits 80px in from the left with a fixed height of 8px. Its floated items do
        ' not stretch that height.
        strPageTitleSub = strPageTitleSub & vbTab & "        margin-left:80px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        width:100%;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        height:8px;" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr
        ' width appears twice in this rule, and the later 100% replaces 300px. The bar colour is
        ' the theme PageBarColor.
        strPageTitleSub = strPageTitleSub & " ul#navRadMenu" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        float:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        width:300px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        margin-left:0px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        margin-top:0px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        width:100%;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        height:8px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        background:" & AppearPageBarColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr

        strPageTitleSub = strPageTitleSub & " ul#nav li " & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "         margin-right: 3px;" & vbCr
        strPageTitleSub = strPageTitleSub & "         text-align: center;" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr
        ' Each tab link is a floated 10em block with 5px of padding above and below, showing #666
        ' text on #E7F1F8.
        strPageTitleSub = strPageTitleSub & " ul#nav a" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "         width: 10em;" & vbCr
        strPageTitleSub = strPageTitleSub & "         padding: 5px 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "         background: #E7F1F8;" & vbCr
        strPageTitleSub = strPageTitleSub & "         text-decoration:none;" & vbCr
        strPageTitleSub = strPageTitleSub & "         color: #666;" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr

        ' ActiveLink differs from the plain tab rule only in a white background and #003 text. Its
        ' selector carries a class, so it outranks plain ul#nav a.
        strPageTitleSub = strPageTitleSub & " ul#nav a.ActiveLink" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "         width: 10em;" & vbCr
        strPageTitleSub = strPageTitleSub & "         padding: 5px 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "         background: white;" & vbCr
        strPageTitleSub = strPageTitleSub & "         text-decoration:none;" & vbCr
        strPageTitleSub = strPageTitleSub & "         color:#003;" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr

        ' This selector has the same specificity as ul#nav a.ActiveLink and comes later, so
        ' hovering the active tab also turns it #FFA826 with white text. No line break follows the
        ' selector, and CSS does not need one.
        strPageTitleSub = strPageTitleSub & " ul#nav a:hover"
        strPageTitleSub = strPageTitleSub & " {" & vbCr
        strPageTitleSub = strPageTitleSub & "         background: #FFA826;" & vbCr
        strPageTitleSub = strPageTitleSub & "         color: #FFF;" & vbCr
        strPageTitleSub = strPageTitleSub & " }" & vbCr

        ' The Topnav rules depend on SessionCompany.LoginType, not on the sLoginType argument, so
        ' the session must already hold the login type before this runs. The comparison with
        ' Student ignores case.
        If LCase(SessionCompany.LoginType) = LCase("Student") Then
            ' The Topnav li selector is written twice. The first block clears list styling, and
            ' the second adds float, a 3px right margin, centring and a boxed background.
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li{" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "        list-style-type:none;" & vbCr
            strPageTitleSub = strPageTitleSub & "           margin:0;" & vbCr
            strPageTitleSub = strPageTitleSub & "           padding:0 }" & vbCr
            ' text-align:right on the list does not move its items, because floated boxes are not
            ' positioned by text-align.
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav {" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "       margin-left:0px;" & vbCr
            strPageTitleSub = strPageTitleSub & "          text-align:right}" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li{" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "        float:left;" & vbCr
            strPageTitleSub = strPageTitleSub & "           margin-right: 3px;" & vbCr
            strPageTitleSub = strPageTitleSub & "           text-align: center;" & vbCr
            strPageTitleSub = strPageTitleSub & "           background: #E7F1F8;" & vbCr
            strPageTitleSub = strPageTitleSub & "           border: 1px solid #e5eff8" & vbCr
            strPageTitleSub = strPageTitleSub & "           }" & vbCr
            ' Topnav links are narrower than ul#nav links, 7em instead of 10em, with the same
            ' colours.
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav a" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "    {" & vbCr
            strPageTitleSub = strPageTitleSub & "           float:left;" & vbCr
            strPageTitleSub = strPageTitleSub & "           width: 7em;" & vbCr
            strPageTitleSub = strPageTitleSub & "           padding: 5px 0;" & vbCr
            strPageTitleSub = strPageTitleSub & "           background: #E7F1F8;" & vbCr
            strPageTitleSub = strPageTitleSub & "           text-decoration: none;" & vbCr
            strPageTitleSub = strPageTitleSub & "           color: #666" & vbCr
            strPageTitleSub = strPageTitleSub & "       }" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav a:hover" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "{" & vbCr
            ' With no theme values, hover gives a #003333 background with #FFFFCC text.
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "background: " & AppearMenuHoverBackgroundColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "color: " & AppearMenuFontHoverColor & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "}" & vbCr
            ' Active and selected Topnav items take their colours from the theme. Their font-size
            ' is the forced Small.
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li.activelink a" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "{" & vbCr
            ' The active Topnav item uses the menulink background, so a theme change to the menu
            ' background also changes this item.
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "background:" & AppearMenuBgColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "}" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li.selectedlink a" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "{" & vbCr
            ' Selected Topnav items take the selected background and font colours. The property is
            ' written as Color, and CSS reads it the same as color.
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "background: " & AppearMenuSelectedBackgroundColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "Color:" & AppearMenuSelectedFontColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & vbCr
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "}" & vbCr
        End If
        ' A PrinterFriendly value of plain, in any case, swaps the theme page background for
        ' white. Every other value uses the theme PageBgColor.
        If LCase(frmPrinter) = "plain" Then
            strPageTitleSub = strPageTitleSub & vbTab & "BODY {" & vbCr
            ' The plain version keeps the forced Small size and the theme font family. Only the
            ' background changes to white.
            strPageTitleSub = strPageTitleSub & "       background-color: #ffffff;" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial;" & vbCr
            strPageTitleSub = strPageTitleSub & "       margin-left: 0px; margin-top: 0px" & vbCr
            strPageTitleSub = strPageTitleSub & " }" & vbCr
        Else
            strPageTitleSub = strPageTitleSub & vbTab & "BODY {" & vbCr
            ' On the default path, with no theme value, this gives background-color: #B4B4A4;.
            strPageTitleSub = strPageTitleSub & "       background-color: " & AppearPageBgColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial;" & vbCr
            strPageTitleSub = strPageTitleSub & "       margin-left: 0px; margin-top: 0px" & vbCr
            strPageTitleSub = strPageTitleSub & " }" & vbCr
        End If
        ' TD gets the same forced size and theme family as BODY, set directly on each cell.
        strPageTitleSub = strPageTitleSub & vbTab & "TD {" & vbCr
        strPageTitleSub = strPageTitleSub & "       text-decoration: none; " & vbCr
        strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial" & vbCr
        strPageTitleSub = strPageTitleSub & "       }" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "A {" & vbCr
        ' Plain links are always #003399, whatever the theme's CourseTitleLinkColor holds.
        strPageTitleSub = strPageTitleSub & "       color: #003399;" & vbCr
        strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "       text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial" & vbCr
        strPageTitleSub = strPageTitleSub & "       }" & vbCr
        ' menulink is the 70px menu button, and menulink_wide is the same button at 100px. Both
        ' take the theme menu font, border and background colours.
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink { " & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 70px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuBgColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' On hover only the border style and the background change. The background becomes
        ' AppearMenuFontHoverColor (default #FFFFCC), and the text keeps the menu font colour.
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink:hover {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: outset 1px " & AppearBorderColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuFontHoverColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' menulink_wide repeats every menulink declaration and changes only the width, to 100px.
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink_wide { " & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 100px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuBgColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' The wide hover rule mirrors the narrow one, so hovering looks the same on both button
        ' widths.
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink_wide:hover {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: outset 1px " & AppearBorderColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuFontHoverColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' Selected menu links use the selected font and background colours.
        ' AppearMenuSelectedBackgroundColor is written without a '#' being added.
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulinkSelected {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 70px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuSelectedBackgroundColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuSelectedFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulinkSelected_wide {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCr
        ' font-size is written twice in menulinkSelected_wide with the same value, so either copy
        ' gives the same result.
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 100px;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuSelectedFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuSelectedBackgroundColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCr
        ' Rules under #Contemp style the content area's tables, cells and form fields. Cell text
        ' takes the theme FontColor, and headers take the table title colours.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp table {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "width:99%;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-right:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:1em auto;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-collapse:collapse;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' ContempSmall tables match #Contemp tables except for a 0.5em vertical margin instead of
        ' 1em.
        strPageTitleSub = strPageTitleSub & vbTab & ".ContempSmall table {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "width:99%;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-right:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:0.5em auto;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-collapse:collapse;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' noborder tables have no vertical margin and zero-width top, right and left borders.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp table.noborder {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "width:99%;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:0em auto;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-right:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-botttom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.noborder {" & vbCr
        ' noborder cells use the menu font colour, not the body FontColor.
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em .6em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' visibility:hidden keeps the table's space in the layout, unlike the display:none used by
        ' the hide classes further down.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp table.hidden {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "visibility:hidden;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' Captions sit above the table, centred, in #9ba9b4 text slightly smaller than the
        ' surrounding size.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp caption {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color: #9ba9b4;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-size:.94em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "letter-spacing:.1em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:1em 0 0 0;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "caption-side:top;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:center;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCr
        ' Cells in odd rows get a faint #f7fbff background. column1 cells in odd rows get #f4f9fe
        ' from the more specific rule just below.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tr.odd td" & vbTab & "{" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f7fbff" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tr.hidden" & vbTab & "{" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "visibility:hidden;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tr.odd .column1" & vbTab & "{" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f4f9fe;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCr
        ' With no space in the selector, #Contemp.column1 matches the element whose id is Contemp
        ' only when it also has class column1. It does not match cells inside that element.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp.column1" & vbTab & "{" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f9fcfe;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCr
        ' Every #Contemp cell takes the theme FontColor, default #678197, with light bottom and
        ' left borders. The classed td rules further down override parts of this.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em .6em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr

        ' There are eleven identical cell rules, for divOrganizationParentChild and
        ' divOrganizationParentChild1 to 10. They give cells the theme font colour and no padding.
        ' WriteStyleSheetsAdminV2 writes only up to 5, so pages using ids 6 to 10 get no cell rule
        ' from it.
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        ' Each container id needs its own selector, because a page holds one element per id. The
        ' declarations in all these blocks are identical.
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild1 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild2 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild3 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild4 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild5 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild6 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild7 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild8 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild9 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild10 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr

        ' ContempSmall cells use the same colour and borders as #Contemp td, with tighter .1em
        ' padding.
        strPageTitleSub = strPageTitleSub & vbTab & ".ContempSmall td {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.1em .1em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr

        ' borderTop cells keep a fixed text colour and ignore the theme FontColor.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.borderTop {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#678197;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em .6em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' Text inputs inside #Contemp take the theme FontColor, so entered text matches cell text.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp input {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp file {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp select {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' td.right, td.left and td.center add a class to #Contemp td, which raises their
        ' specificity, so their text-align wins.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.right {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:right;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.left {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.center {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: center;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.hidden {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "visibility:hidden;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' Zeroing the left border width removes the 1px left line drawn by #Contemp td. The class
        ' gives this rule the higher specificity.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.noleftborder {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.noleftborderAlignleft {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent300 {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:300;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent200 {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:100;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent100 {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:100;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent50 {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:50;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' display:none removes the cell from layout entirely, so its column can collapse.
        ' td.hidden, by contrast, keeps the space.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.hide {display:none}" & vbCr
        ' Table headers take the theme title colours and the forced Small size. font-weight is set
        ' to normal and then to bold, and the later bold applies.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp th {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-weight:normal;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:" & AppearTableTitleBgColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearTableTitleTextColor & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-size:" & AppearFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-weight:bold;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom: 1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em 1em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbTab & vbCr
        ' th.hide hides header cells the same way td.hide hides data cells, so a whole column can
        ' be hidden.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp th.hide {display:none}" & vbCr
        ' thead headers replace the background, alignment, font and colour from the #Contemp th
        ' rule because this selector is more specific.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp thead th {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f4f9fe;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:center;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font:bold 1.2em/2em 'Century Gothic','Trebuchet MS',Arial,Helvetica,sans-serif;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#66a3d3" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' Footer header cells are centred on #f4f9fe.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tfoot th {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:center;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f4f9fe;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' strong text in a footer header is bold at 1.2em in #66a3d3, margined on three sides.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tfoot th strong {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font:bold 1.2em 'Century Gothic','Trebuchet MS',Arial,Helvetica,sans-serif;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:.5em .5em .5em 0;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#66a3d3;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr
        ' em text in a footer header is bold #f03b58 at 1.1em, and font-style normal stops it
        ' being italic.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tfoot th em {" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#f03b58;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-weight: bold;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-size: 1.1em;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-style: normal;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbTab & vbCr
        ' Rows with class white_line take the table background, default #FFFFFF.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp  TR.white_line {background-color:" & AppearTableBgColor & "}" & vbCr
        ' Rows with class inverse_line take the alternate colour, so a page can stripe rows itself
        ' with these two classes.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp TR.inverse_line {background-color:" & AppearTableLineInverseColor & "}" & vbCr

        ' Calander
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_container" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  border: 1px solid #646464;" & vbCr
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        ' These selectors have one id and two classes, more than #Contemp th, so the zero padding
        ' and borders win inside the calendar.
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_container th" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        ' This beats #Contemp td for padding and background but sets no borders. Calendar cells
        ' therefore keep the #Contemp td borders unless a day, month or year rule below clears
        ' them.
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_container td" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  inherit: false;" & vbCr
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-top:    0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-right:  0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-bottom: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-left:   0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        ' In these comma lists only the first selector is scoped to #Contemp. The others apply to
        ' every .MyCalendar on the page.
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_other .ajax__calendar_day, .MyCalendar .ajax__calendar_other .ajax__calendar_year" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        ' Hovered day, month and year cells keep black text with no padding or borders.
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_hover .ajax__calendar_day, .MyCalendar .ajax__calendar_hover .ajax__calendar_month, .MyCalendar .ajax__calendar_hover .ajax__calendar_year" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        ' The active day, month or year is the same as the hover style plus bold text.
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_active .ajax__calendar_day, .MyCalendar .ajax__calendar_active .ajax__calendar_month, .MyCalendar .ajax__calendar_active .ajax__calendar_year" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  font-weight: bold;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        ' These calendar rules repeat for .ContempSmall. The unscoped parts of the comma lists are
        ' the same selectors already written above.
        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_container" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  border: 1px solid #646464;" & vbCr
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_container th" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_container td" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  inherit: false;" & vbCr
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-top:    0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-right:  0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-bottom: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-left:   0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_other .ajax__calendar_day, .MyCalendar .ajax__calendar_other .ajax__calendar_year" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_hover .ajax__calendar_day, .MyCalendar .ajax__calendar_hover .ajax__calendar_month, .MyCalendar .ajax__calendar_hover .ajax__calendar_year" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_active .ajax__calendar_day, .MyCalendar .ajax__calendar_active .ajax__calendar_month, .MyCalendar .ajax__calendar_active .ajax__calendar_year" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCr
        strPageTitleSub = strPageTitleSub & "  font-weight: bold;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr
        ' End of calander
        strPageTitleSub = strPageTitleSub & ".ReportControl" & vbCr
        ' The background image URL is relative, so it resolves against the address of the page
        ' that embeds this style block.
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        ' The green background shows only where the toolbar image does not cover, because the
        ' image repeats across but not down.
        strPageTitleSub = strPageTitleSub & "  background-color:green;" & vbCr
        strPageTitleSub = strPageTitleSub & "  background-image:url(rs.aspx?image=Toolbar.Toolgrad.gif); " & vbCr
        strPageTitleSub = strPageTitleSub & "  background-repeat:repeat-x; border:1px solid #95B7F3;" & vbCr
        ' Report control text is blue Arial at 65% of the inherited size.
        strPageTitleSub = strPageTitleSub & "  color:blue;" & vbCr
        strPageTitleSub = strPageTitleSub & "  font-family:Arial;" & vbCr
        strPageTitleSub = strPageTitleSub & "  font-size:65%;" & vbCr
        strPageTitleSub = strPageTitleSub & "  padding-left:5px;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr
        ' Tables inside a report control get 1px solid #94B6F7 borders on all four sides, each
        ' side written out separately.
        strPageTitleSub = strPageTitleSub & ".ReportControl Table" & vbCr
        strPageTitleSub = strPageTitleSub & "{" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom-color: #94B6F7;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom-style:solid;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-bottom-width:1px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left-color: #94B6F7;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "border-left-style:solid;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-left-width:1px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-right-color: #94B6F7;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-right-style:solid;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-right-width:1px;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-top-color: #94B6F7;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "border-top-style:solid;" & vbCr
        strPageTitleSub = strPageTitleSub & "  border-top-width:1px;" & vbCr
        strPageTitleSub = strPageTitleSub & "}" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & ".ReportControl td {" & vbCr
        ' Report control cells have green text and the light #e5eff8 grid lines.
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:green;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCr

        ' RadListBox MediaSourceImportModule
        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource table {" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-collapse:collapse;" & vbCr
        ' Border style none makes the 1px width and colour invisible. These rules have the same
        ' specificity as #Contemp td and come later, so inside the content area they win and the
        ' list boxes lose the grid borders.
        strPageTitleSub = strPageTitleSub & "        border-top:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-right:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "      margin:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }" & vbCr

        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "      padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr

        strPageTitleSub = strPageTitleSub & "    #RadListBoxCurriculum table {" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-collapse:collapse;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-top:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-right:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "      margin:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }" & vbCr

        strPageTitleSub = strPageTitleSub & "    #RadListBoxCurriculum td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "      padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr

        ' RadListBoxSource1 gets the same pair of rules. Its td rule comes before its table rule,
        ' and that order does not matter because the two match different elements.
        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource1 td {" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-left:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCr
        strPageTitleSub = strPageTitleSub & "      padding:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }    " & vbCr

        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource1 table {" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-collapse:collapse;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-top:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "        border-right:1px none #e5eff8;" & vbCr
        strPageTitleSub = strPageTitleSub & "      margin:0;" & vbCr
        strPageTitleSub = strPageTitleSub & "    }" & vbCr

        ' Other
        strPageTitleSub = strPageTitleSub & "    a:hover {color:#1d60ff; text-decoration:underline; cursor:pointer;}" & vbCr
        ' A second .my-image rule below also marks its border !important and comes later, so the
        ' border ends up solid 1px black. The 5px padding from this rule still applies, because
        ' the later rule sets no padding.
        strPageTitleSub = strPageTitleSub & "    .my-image{padding: 5px;background-color: #ffffff;border: solid 1px #DFEFFF !important;}" & vbCr
        ' insidestuff indents content 100px on the left, with 5px above and below.
        strPageTitleSub = strPageTitleSub & "    .insidestuff {padding-left:100px;padding-top:5px;padding-bottom:5px;}" & vbCr

        strPageTitleSub = strPageTitleSub & "    .panelleft { padding:10px; border: 1px solid #e5eff8;text-align:left;}" & vbCr
        strPageTitleSub = strPageTitleSub & "    .panelleft legend { font-weight:bold;}" & vbCr
        ' box and boxleft draw the same light border and 10px padding and differ only in text
        ' alignment.
        strPageTitleSub = strPageTitleSub & "    .box { border: 1px solid #e5eff8;padding:10px;text-align:center; }" & vbCr
        strPageTitleSub = strPageTitleSub & "    .boxleft { border: 1px solid #e5eff8;padding:10px;text-align:left;}" & vbCr
        strPageTitleSub = strPageTitleSub & "    .centernoborder {text-align:center;}" & vbCr
        strPageTitleSub = strPageTitleSub & "    .pad3 { padding:3px; }" & vbCr
        ' alignright floats an element to the right. Only this method's sheet contains it.
        strPageTitleSub = strPageTitleSub & "    .alignright {float: right;}" & vbCr
        ' Text inputs and textareas use a fixed sans-serif stack that does not follow the theme
        ' FontFamily.
        strPageTitleSub = strPageTitleSub & "    TEXTAREA, INPUT[type='text'] { font-family:Helvetica Neue, Lucida Grande, Segoe UI, Arial, Helvetica, Verdana, sans-serif; }" & vbCr


        strPageTitleSub = strPageTitleSub & "a:hover {color:#003399; text-decoration:underline; cursor:pointer;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".my-image{background-color: #ffffff;border: solid 1px black !important;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".insidestuff {padding-left:100px;padding-top:5px;padding-bottom:5px;}" & vbCr
        ' ScreenLabelBold sets bold text and nothing else.
        strPageTitleSub = strPageTitleSub & ".ScreenLabelBold {font-weight:bold;}" & vbCr


        ' This block is identical to the one above it, so either copy alone gives the same result.
        strPageTitleSub = strPageTitleSub & ".panelleft { padding:10px; border: 1px solid #e5eff8;text-align:left;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".panelleft legend { font-weight:bold;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".box { border: 1px solid #e5eff8;padding:10px;text-align:center; }" & vbCr
        strPageTitleSub = strPageTitleSub & ".boxleft { border: 1px solid #e5eff8;padding:10px;text-align:left;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".centernoborder {text-align:center;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".pad3 { padding:3px; }" & vbCr
        strPageTitleSub = strPageTitleSub & "TEXTAREA, INPUT[type='text'] { font-family:Helvetica Neue, Lucida Grande, Segoe UI, Arial, Helvetica, Verdana, sans-serif; }" & vbCr

        ' The panel is centred by automatic side margins at the theme page width. With the default
        ' width this writes width:900px.
        strPageTitleSub = strPageTitleSub & ".outerpanelclass {margin: 0 auto;text-align:left;padding:5px;width:" & frmAppearPageWidthSub & "px}" & vbCr

        ' radgridclass restyles Telerik RadGrid parts. Header, filter row, rows, edit row and
        ' pager all take the theme table colours.
        strPageTitleSub = strPageTitleSub & ".radgridclass table {width:99%;border-collapse:collapse;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".radgridclass td {border-bottom:1px solid #e5eff8;border-left:1px solid #e5eff8;}" & vbTab & vbCr
        strPageTitleSub = strPageTitleSub & ".radgridclass th {border-bottom:1px solid #e5eff8;}" & vbTab & vbTab & vbCr
        ' The header cell of a sorted column keeps the title background.
        strPageTitleSub = strPageTitleSub & ".radgridclass th.rgSorted{" & vbTab & "background-color:" & AppearTableTitleBgColor & ";}" & vbCr

        ' Grid headers use a fixed bold 14px Tahoma rather than the theme font family or size.
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgHeader {   background:" & AppearTableTitleBgColor & "; color:" & AppearTableTitleTextColor & ";font: bold 14px Tahoma; }" & vbCr

        strPageTitleSub = strPageTitleSub & ".radgridclass .rgHeader a{    color:" & AppearTableTitleTextColor & ";font: bold 14px Tahoma; }" & vbCr
        ' rgFilterRow appears in two rules, one for the background and one for the 2px lightgray
        ' bottom border, and both apply.
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgFilterRow{" & vbTab & "background:" & AppearTableTitleBgColor & ";}" & vbCr
        ' Alternate and normal grid rows use the same inverse and table colours as the GridView
        ' classes, so both grid kinds match.
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgAltRow{" & vbTab & "background:" & AppearTableLineInverseColor & ";}" & vbCr
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgRow{" & vbTab & "background:" & AppearTableBgColor & ";}" & vbCr
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgFilterRow{    border-bottom:2px solid lightgray; }" & vbCr
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgEditRow{    border:1px solid black;background:" & AppearTableTitleBgColor & "}" & vbCr
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgEditRow{    border:1px solid black;background:" & AppearTableTitleBgColor & "}" & vbCr
        ' The pager has a black border on the title background.
        strPageTitleSub = strPageTitleSub & ".radgridclass .rgPager{    border:1px solid black;background:" & AppearTableTitleBgColor & "}" & vbCr
        ' panelleftgridcolor is a left-aligned panel with 10px padding and a black border on the
        ' grid title colour.
        strPageTitleSub = strPageTitleSub & ".panelleftgridcolor{    text-align:left;padding:10px;border:1px solid black;background:" & AppearTableTitleBgColor & "}" & vbCr

        ' Closes the style block. The caller gets the whole string, banner included.
        strPageTitleSub = strPageTitleSub & vbTab & "</style>" & vbCr
        ' A blank line follows the closing style tag.
        strPageTitleSub = strPageTitleSub & vbCr

        ' The ByRef outputs were all settled before any CSS was built, so the caller's width,
        ' height and table colours agree with this block.
        Return strPageTitleSub

    End Function

    ''' <summary>
    ''' Same job as WriteStyleSheetsAdmin, but it uses the instance's shared cn1, cmd1 and dr1 and
    ''' wraps the lookup in Try. It writes extra rules for the Telerik RadMenu header and omits the
    ''' radgridclass and divOrganizationParentChild6 to 10 rules. On a database error it ends the
    ''' HTTP response instead of returning.
    ''' </summary>
    Public Function WriteStyleSheetsAdminV2(ByRef frmAppearPageWidthSub As Short, _
                                  ByRef frmAppearPageHeightSub As Short, _
                                  ByRef frmAppearInnerTableWidthSub As String, _
                                  ByVal frmPrinter As String, _
                                  ByRef frmPageTitleSub As String, _
                                  ByRef AppearTableBgColor As String, _
                                  ByRef AppearTableTitleBgColor As String, _
                                      ByRef AppearTableLineInverseColor As String, _
                                      ByRef AppearTableTitleTextColor As String, _
                                  ByVal sLoginType As String _
                                  ) As String
        ' Same defaults as WriteStyleSheetsAdmin. The caller's width, height and table colours are
        ' overwritten.
        frmAppearPageWidthSub = 900
        frmAppearPageHeightSub = 800

        ' These defaults are a separate copy from those in WriteStyleSheetsAdmin. Changing one
        ' method's defaults leaves the other's unchanged.
        Dim AppearFontColor As String = "#678197"
        Dim AppearHelpTextColor As String = "000080"
        Dim AppearFontSize As String
        Dim AppearFontFamily As String
        Dim AppearPageBarColor As String = "BBD9BB"
        Dim AppearPageBgColor As String = "B4B4A4"
        Dim AppearHelpBgColor As String
        Dim AppearMenuBgColor As String
        Dim strPageTitleSub As String
        Dim AppearMenuFontSize As String
        Dim AppearMenuFontFamily As String
        Dim AppearMenuFontColor As String
        Dim AppearMenuFontHoverColor As String
        Dim AppearMenuHoverBackgroundColor As String
        Dim AppearCourseTitleLinkColor As String
        Dim AppearCourseTitleLinkHoverColor As String
        Dim AppearBorderColor As String
        Dim AppearMenuSelectedFontColor As String
        Dim AppearMenuSelectedBackgroundColor As String
        Dim AppearMenuTextAlign As String
        Dim AppearMenuTextLetterSpacing As String

        ' Defaults
        AppearTableBgColor = "#FFFFFF"
        AppearTableTitleBgColor = "#F4F9FE"
        AppearTableLineInverseColor = "#FFFFFF"
        AppearTableTitleTextColor = "#000000"
        AppearFontSize = "x-small"
        AppearFontFamily = "verdana"
        AppearMenuFontSize = "x-small"
        AppearMenuFontFamily = "verdana"
        AppearMenuFontColor = "003399"
        AppearMenuFontHoverColor = "FFFFCC"
        AppearMenuHoverBackgroundColor = "#003333"
        AppearCourseTitleLinkColor = "003399"
        AppearCourseTitleLinkHoverColor = "99CC00"
        AppearMenuSelectedFontColor = "white"
        AppearMenuSelectedBackgroundColor = "6C6C6C"
        AppearHelpBgColor = "white"
        AppearMenuTextAlign = "Left"
        AppearMenuTextLetterSpacing = "0.1pt"
        AppearBorderColor = "CDCDCD"
        AppearMenuBgColor = "6C6C6C"


        ' Receives the mapped role name that is bound to @RealName below.
        Dim sLoginTypeModified As String = String.Empty

        ' Same role mapping as WriteStyleSheetsAdmin, compared against lowercase literals.
        If LCase(sLoginType) = "dept" Then
            sLoginTypeModified = "Department"
        ElseIf LCase(sLoginType) = "admin" Then
            sLoginTypeModified = "Administrator"
        Else
            sLoginTypeModified = sLoginType
        End If
        ' Only the database work is inside the Try. The CSS below is built only when the lookup
        ' completed.
        Try
            ' Opens the shared connection, which throws if an earlier call on this instance left
            ' it open.
            cn1.Open()

            ' cmd1 is reused across methods, so parameters from its previous use are removed
            ' before new ones are added.
            cmd1.Parameters.Clear()
            ' The text is replaced in place on the shared command, so any text an earlier method
            ' left there is gone.
            cmd1.commandtext = "SELECT * From tblTheme Where ThemeAssign = @RealName and CompanyId = @CompanyId"
            ' If() turns a Nothing role name into an empty string. A parameter whose value is
            ' Nothing is sent as not supplied and the query fails. With this in place the lookup
            ' simply finds no row and falls through to the 'all' theme.
            cmd1.Parameters.AddWithValue("@RealName", If(sLoginTypeModified, String.Empty))
            ' The company comes from the session, not from an argument, as in
            ' WriteStyleSheetsAdmin.
            cmd1.Parameters.AddWithValue("@CompanyId", SessionCompany.CompanyID)
            ' The reader goes into the class field dr1. After the method ends, the field still
            ' refers to the closed reader.
            dr1 = cmd1.ExecuteReader()
            ' Same column-by-column copy as WriteStyleSheetsAdmin, and a null column keeps its
            ' default.
            If dr1.Read() Then
                If Not IsDBNull(dr1("PageTitle")) Then
                    frmPageTitleSub = dr1("PageTitle")
                End If
                If Not IsDBNull(dr1("PageWidth")) Then
                    ' The value is narrowed to Short as in WriteStyleSheetsAdmin, but here an
                    ' out-of-range value lands in the Catch and ends the request.
                    frmAppearPageWidthSub = dr1("PageWidth")
                End If
                If Not IsDBNull(dr1("PageHeight")) Then
                    frmAppearPageHeightSub = dr1("PageHeight")
                End If
                If Not IsDBNull(dr1("PageBarColor")) Then
                    ' In this method PageBarColor fills the RadMenu background rule rather than
                    ' ul#navRadMenu.
                    AppearPageBarColor = dr1("PageBarColor")
                End If
                If Not IsDBNull(dr1("HelpTextColor")) Then
                    AppearHelpTextColor = dr1("HelpTextColor")
                End If
                If Not IsDBNull(dr1("InnerTableWidth")) Then
                    frmAppearInnerTableWidthSub = dr1("InnerTableWidth")
                End If
                If Not IsDBNull(dr1("PageBgColor")) Then
                    ' PageBgColor becomes the BODY background unless PrinterFriendly is plain.
                    AppearPageBgColor = dr1("PageBgColor")
                End If
                If Not IsDBNull(dr1("MenuBgColor")) Then
                    ' In the role branch, MenuBgColor feeds the menulink and Topnav active
                    ' backgrounds, as in WriteStyleSheetsAdmin.
                    AppearMenuBgColor = dr1("MenuBgColor")
                End If
                If Not IsDBNull(dr1("TableBgColor")) Then
                    ' The table colours from the role row go back to the caller through the ByRef
                    ' arguments.
                    AppearTableBgColor = dr1("TableBgColor")
                End If
                If Not IsDBNull(dr1("TableTitleBgColor")) Then
                    AppearTableTitleBgColor = dr1("TableTitleBgColor")
                End If
                If Not IsDBNull(dr1("TableLineInverseColor")) Then
                    AppearTableLineInverseColor = dr1("TableLineInverseColor")
                End If
                If Not IsDBNull(dr1("TableTitleTextColor")) Then
                    AppearTableTitleTextColor = dr1("TableTitleTextColor")
                End If
                If Not IsDBNull(dr1("CourseTitleLinkColor")) Then
                    AppearCourseTitleLinkColor = dr1("CourseTitleLinkColor")
                End If
                If Not IsDBNull(dr1("CourseTitleLinkHoverColor")) Then
                    AppearCourseTitleLinkHoverColor = dr1("CourseTitleLinkHoverColor")
                End If
                If Not IsDBNull(dr1("FontSize")) Then
                    AppearFontSize = dr1("FontSize")
                End If
                If Not IsDBNull(dr1("FontFamily")) Then
                    ' FontFamily leads the BODY, TD and A font lists, with arial after it.
                    AppearFontFamily = dr1("FontFamily")
                End If
                If Not IsDBNull(dr1("FontColor")) Then
                    ' FontColor gets no '#' added, so it must already be valid CSS.
                    AppearFontColor = dr1("FontColor")
                End If
                If Not IsDBNull(dr1("MenuFontSize")) Then
                    AppearMenuFontSize = dr1("MenuFontSize")
                End If
                If Not IsDBNull(dr1("MenuFontFamily")) Then
                    AppearMenuFontFamily = dr1("MenuFontFamily")
                End If
                If Not IsDBNull(dr1("MenuFontColor")) Then
                    AppearMenuFontColor = dr1("MenuFontColor")
                End If
                If Not IsDBNull(dr1("MenuFontHoverColor")) Then
                    ' MenuFontHoverColor is the menulink hover background and the student Topnav
                    ' hover text.
                    AppearMenuFontHoverColor = dr1("MenuFontHoverColor")
                End If
                If Not IsDBNull(dr1("MenuHoverBackgroundColor")) Then
                    AppearMenuHoverBackgroundColor = dr1("MenuHoverBackgroundColor")
                End If
                If Not IsDBNull(dr1("MenuTextAlign")) Then
                    AppearMenuTextAlign = dr1("MenuTextAlign")
                End If
                If Not IsDBNull(dr1("MenuTextLetterSpacing")) Then
                    AppearMenuTextLetterSpacing = dr1("MenuTextLetterSpacing")
                End If
                If Not IsDBNull(dr1("MenuBorderColor")) Then
                    ' MenuBorderColor becomes the border of every menulink rule, written exactly
                    ' as stored.
                    AppearBorderColor = dr1("MenuBorderColor")
                End If
                If Not IsDBNull(dr1("MenuBackgroundColor")) Then
                    ' As in WriteStyleSheetsAdmin, this overrides the MenuBgColor value read a few
                    ' lines up whenever both columns hold a value.
                    AppearMenuBgColor = dr1("MenuBackgroundColor")
                End If
                If Not IsDBNull(dr1("MenuSelectedFontColor")) Then
                    AppearMenuSelectedFontColor = dr1("MenuSelectedFontColor")
                End If
                If Not IsDBNull(dr1("MenuSelectedBackgroundColor")) Then
                    AppearMenuSelectedBackgroundColor = dr1("MenuSelectedBackgroundColor")
                End If
            Else
                ' The role reader must be closed before cmd1 runs again, because a command cannot
                ' execute while its reader is still open. The connection stays open for the
                ' fallback query.
                dr1.Close()
                ' Removes @RealName, so the 'all' query carries only @CompanyId.
                cmd1.Parameters.Clear()
                ' Only the query text changes. The command keeps its connection, which is still
                ' open from the role query.
                cmd1.commandtext = "SELECT * From tblTheme Where ThemeAssign = 'all' and CompanyId = @CompanyId"
                cmd1.Parameters.AddWithValue("@CompanyId", SessionCompany.CompanyID)
                ' The fallback reader replaces the role reader in dr1, so the Finally closes this
                ' one.
                dr1 = cmd1.ExecuteReader()
                ' Only the first 'all' row is used.
                If dr1.Read() Then
                    If Not IsDBNull(dr1("PageTitle")) Then
                        frmPageTitleSub = dr1("PageTitle")
                    End If
                    If Not IsDBNull(dr1("PageWidth")) Then
                        frmAppearPageWidthSub = dr1("PageWidth")
                    End If
                    If Not IsDBNull(dr1("PageHeight")) Then
                        frmAppearPageHeightSub = dr1("PageHeight")
                    End If
                    If Not IsDBNull(dr1("PageBarColor")) Then
                        ' The 'all' row's PageBarColor fills the RadMenu background, as a role
                        ' value would.
                        AppearPageBarColor = dr1("PageBarColor")
                    End If
                    If Not IsDBNull(dr1("HelpTextColor")) Then
                        AppearHelpTextColor = dr1("HelpTextColor")
                    End If
                    If Not IsDBNull(dr1("InnerTableWidth")) Then
                        frmAppearInnerTableWidthSub = dr1("InnerTableWidth")
                    End If
                    If Not IsDBNull(dr1("PageBgColor")) Then
                        ' The 'all' row's page background, used unless PrinterFriendly is plain.
                        AppearPageBgColor = dr1("PageBgColor")
                    End If
                    If Not IsDBNull(dr1("MenuBgColor")) Then
                        ' As in WriteStyleSheetsAdmin, the 'all' row's MenuBgColor sets
                        ' AppearHelpBgColor here, which feeds the div#menu and .menuItem
                        ' backgrounds. The role branch sends the same column to AppearMenuBgColor
                        ' instead.
                        AppearHelpBgColor = dr1("MenuBgColor")
                    End If
                    If Not IsDBNull(dr1("TableBgColor")) Then
                        AppearTableBgColor = dr1("TableBgColor")
                    End If
                    If Not IsDBNull(dr1("TableLineInverseColor")) Then
                        AppearTableLineInverseColor = dr1("TableLineInverseColor")
                    End If
                    If Not IsDBNull(dr1("TableTitleBgColor")) Then
                        AppearTableTitleBgColor = dr1("TableTitleBgColor")
                    End If
                    If Not IsDBNull(dr1("TableTitleTextColor")) Then
                        AppearTableTitleTextColor = dr1("TableTitleTextColor")
                    End If
                    If Not IsDBNull(dr1("CourseTitleLinkColor")) Then
                        AppearCourseTitleLinkColor = dr1("CourseTitleLinkColor")
                    End If
                    If Not IsDBNull(dr1("CourseTitleLinkHoverColor")) Then
                        AppearCourseTitleLinkHoverColor = dr1("CourseTitleLinkHoverColor")
                    End If
                    If Not IsDBNull(dr1("FontSize")) Then
                        AppearFontSize = dr1("FontSize")
                    End If
                    If Not IsDBNull(dr1("FontFamily")) Then
                        AppearFontFamily = dr1("FontFamily")
                    End If
                    If Not IsDBNull(dr1("FontColor")) Then
                        AppearFontColor = dr1("FontColor")
                    End If
                    If Not IsDBNull(dr1("MenuFontSize")) Then
                        AppearMenuFontSize = dr1("MenuFontSize")
                    End If
                    If Not IsDBNull(dr1("MenuFontFamily")) Then
                        AppearMenuFontFamily = dr1("MenuFontFamily")
                    End If
                    If Not IsDBNull(dr1("MenuFontColor")) Then
                        AppearMenuFontColor = dr1("MenuFontColor")
                    End If
                    If Not IsDBNull(dr1("MenuFontHoverColor")) Then
                        AppearMenuFontHoverColor = dr1("MenuFontHoverColor")
                    End If
                    If Not IsDBNull(dr1("MenuHoverBackgroundColor")) Then
                        AppearMenuHoverBackgroundColor = dr1("MenuHoverBackgroundColor")
                    End If
                    If Not IsDBNull(dr1("MenuTextAlign")) Then
                        AppearMenuTextAlign = dr1("MenuTextAlign")
                    End If
                    If Not IsDBNull(dr1("MenuTextLetterSpacing")) Then
                        AppearMenuTextLetterSpacing = dr1("MenuTextLetterSpacing")
                    End If
                    If Not IsDBNull(dr1("MenuBorderColor")) Then
                        AppearBorderColor = dr1("MenuBorderColor")
                    End If
                    If Not IsDBNull(dr1("MenuBackgroundColor")) Then
                        ' Here MenuBackgroundColor is the only column that can change the menulink
                        ' background, because MenuBgColor in this branch goes to
                        ' AppearHelpBgColor.
                        AppearMenuBgColor = dr1("MenuBackgroundColor")
                    End If
                    If Not IsDBNull(dr1("MenuSelectedFontColor")) Then
                        AppearMenuSelectedFontColor = dr1("MenuSelectedFontColor")
                    End If
                    If Not IsDBNull(dr1("MenuSelectedBackgroundColor")) Then
                        AppearMenuSelectedBackgroundColor = dr1("MenuSelectedBackgroundColor")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure in Open, in either query or in a column read lands here. That includes
            ' IndexOutOfRangeException when a named column is missing from tblTheme, and
            ' OverflowException from a width or height outside the Short range. The text goes to
            ' the trace listeners, with <BR><BR> kept as literal characters.
            System.Diagnostics.Trace.TraceError("The tblTheme does not exist, or has not been set up corectly." & _
                           "<BR><BR>" & _
                           ex.ToString)
            ' Response.End stops the request by throwing. The Finally below still runs, and
            ' nothing after the Try executes for this request, so no style block is built.
            HttpContext.Current.Response.End()
            Return False
        Finally
            ' Closes the shared reader and connection on every path, including after Response.End,
            ' so a later method on this instance can open cn1 again.
            If dr1 IsNot Nothing Then dr1.Close()
            ' Close on an already closed connection has no effect, which covers the case where
            ' Open itself failed.
            cn1.Close()
        End Try

        ' The same override applies here. Theme font sizes never reach the style block, and every
        ' size below is Small.
        AppearFontSize = "Small"
        AppearMenuFontSize = "Small"

        ' Same '#' normalisation and the same list of colours as WriteStyleSheetsAdmin.
        If Left(AppearHelpTextColor, 1) <> "#" Then
            AppearHelpTextColor = "#" & AppearHelpTextColor
        End If

        If Left(AppearPageBgColor, 1) <> "#" Then
            AppearPageBgColor = "#" & AppearPageBgColor
        End If

        If Left(AppearHelpBgColor, 1) <> "#" Then
            AppearHelpBgColor = "#" & AppearHelpBgColor
        End If

        If Left(AppearPageBarColor, 1) <> "#" Then
            AppearPageBarColor = "#" & AppearPageBarColor
        End If

        If Left(AppearTableBgColor, 1) <> "#" Then
            AppearTableBgColor = "#" & AppearTableBgColor
        End If

        If Left(AppearTableLineInverseColor, 1) <> "#" Then
            AppearTableLineInverseColor = "#" & AppearTableLineInverseColor
        End If

        If Left(AppearTableTitleBgColor, 1) <> "#" Then
            AppearTableTitleBgColor = "#" & AppearTableTitleBgColor
        End If

        If Left(AppearTableTitleTextColor, 1) <> "#" Then
            AppearTableTitleTextColor = "#" & AppearTableTitleTextColor
        End If

        If Left(AppearCourseTitleLinkColor, 1) <> "#" Then
            AppearCourseTitleLinkColor = "#" & AppearCourseTitleLinkColor
        End If

        If Left(AppearCourseTitleLinkHoverColor, 1) <> "#" Then
            AppearCourseTitleLinkHoverColor = "#" & AppearCourseTitleLinkHoverColor
        End If

        If Left(AppearMenuFontColor, 1) <> "#" Then
            AppearMenuFontColor = "#" & AppearMenuFontColor
        End If

        If Left(AppearMenuFontHoverColor, 1) <> "#" Then
            AppearMenuFontHoverColor = "#" & AppearMenuFontHoverColor
        End If

        ' Most lines here end with CR LF, and a few end with CR alone. CSS treats both as
        ' whitespace.
        strPageTitleSub = vbCrLf
        strPageTitleSub = strPageTitleSub & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''  -->" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "<!-- Style Sheets  -->" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "<!-- '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''  -->" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "<style type='text/css'>" & vbCrLf

        ' The GridView classes are the same as in WriteStyleSheetsAdmin and take the same four
        ' table colours.
        strPageTitleSub = strPageTitleSub & ".GridViewRowStyle {background-color: " & AppearTableBgColor & ";}" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".GridViewRowStyle td {border-color:white;border-style:solid;border-left-width:0;border-right-width:1px;border-top-width:0;border-bottom-width:0;padding:5px 0px 0px 10px;}" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".GridViewAlternatingRowStyle {background-color:" & AppearTableLineInverseColor & "; }" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".GridViewAlternatingRowStyle td {border-color:white;border-style:solid;border-left-width:0;border-right-width:1px;border-top-width:0;border-bottom-width:0;padding:5px 0px 0px 10px; }" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".GridViewHeaderStyle {color:" & AppearTableTitleTextColor & ";background-color:" & AppearTableTitleBgColor & ";font-weight:bold;padding:5px 0px 0px 10px;height:30px;border-color:white;border-left-width:0;border-right-width:1px;}" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".GridViewHeaderStyle th {border-color:white;border-style:solid;border-left-width:0;border-right-width:1px;padding:0px 5px 0px 5px;border-top-width:0;border-bottom-width:0;}" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".GridViewHeaderStyle a {color:" & AppearTableTitleTextColor & "; background-color:" & AppearTableTitleBgColor & "; font-weight: bold; }" & vbCrLf

        ' The menu box gets 5px of vertical padding in addition to the width and background used
        ' by WriteStyleSheetsAdmin.
        strPageTitleSub = strPageTitleSub & " div#menu " & vbCrLf
        strPageTitleSub = strPageTitleSub & " { " & vbCrLf
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         width: " & frmAppearPageWidthSub & "px;" & vbCr
        ' padding:5px 0px adds 5px above and below the menu content and none at the sides, so the
        ' box is 10px taller than its content.
        strPageTitleSub = strPageTitleSub & "         padding:5px 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         background: " & AppearHelpBgColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf

        strPageTitleSub = strPageTitleSub & " ul#nav li " & vbCrLf
        strPageTitleSub = strPageTitleSub & " { " & vbCrLf
        strPageTitleSub = strPageTitleSub & "         list-style-type:none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         margin:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf

        strPageTitleSub = strPageTitleSub & " ul#nav" & vbCrLf
        strPageTitleSub = strPageTitleSub & " { " & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "        margin-left:80px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "        width:100%;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "        height:8px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf
        ' These rules target the Telerik RadMenu used by the header. !important lets them override
        ' the menu skin's own declarations, whatever their order or specificity.
        strPageTitleSub = strPageTitleSub & " .rmLink" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  {" & vbCrLf
        ' width:auto !important lets each RadMenu link size to its own text.
        strPageTitleSub = strPageTitleSub & " width:auto !important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf
        ' menuItem colour and fonts come from the theme. Each value is followed directly by
        ' !important, which CSS accepts without a space.
        strPageTitleSub = strPageTitleSub & " .menuItem" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  {" & vbCrLf
        ' The menu item background is AppearHelpBgColor, which only the 'all' theme row's
        ' MenuBgColor can change.
        strPageTitleSub = strPageTitleSub & " background: " & AppearHelpBgColor & "!important;" & vbCrLf
        ' With the default colour this line reads color: #003399!important;.
        strPageTitleSub = strPageTitleSub & " color: " & AppearMenuFontColor & "!important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " font-family:" & AppearMenuFontFamily & "!important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " font-size:" & AppearMenuFontSize & "!important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        ' Removes the border around the top-level group of a RadMenu using the Default skin class.
        strPageTitleSub = strPageTitleSub & " .RadMenu_Default .rmRootGroup" & vbCrLf
        strPageTitleSub = strPageTitleSub & " {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border: none !important; " & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        ' Submenu item text gets 13px of padding on the left and 54px on the right.
        strPageTitleSub = strPageTitleSub & " .RadMenu .rmGroup .rmText" & vbCrLf
        strPageTitleSub = strPageTitleSub & " {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding: 0 54px 0 13px !important; " & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        ' Vertical submenu groups open 8px lower.
        strPageTitleSub = strPageTitleSub & " ul.rmVertical .rmGroup" & vbCrLf
        strPageTitleSub = strPageTitleSub & " {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        margin-top: 8px !important; " & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf
        ' The descendant selector matches an element with class RadMenu_Default inside an element
        ' with class RadMenu. In this method, PageBarColor is its background.
        strPageTitleSub = strPageTitleSub & " .RadMenu .RadMenu_Default" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        background: " & AppearPageBarColor & ";" & vbCrLf
        ' z-index 3000 places the menu above positioned page content with a lower z-index, so its
        ' drop-down groups are drawn on top.
        strPageTitleSub = strPageTitleSub & vbTab & "        z-index: 3000 !important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCr
        ' The same z-index of 3000 is also set on the RadMenu element whose id is RadMenu1.
        strPageTitleSub = strPageTitleSub & " div#RadMenu1.RadMenu" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "        z-index: 3000 !important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCr
        ' .loginUser text follows the menu font colour, family and size.
        strPageTitleSub = strPageTitleSub & ".loginUser" & vbCr
        strPageTitleSub = strPageTitleSub & " { " & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "  color: " & AppearMenuFontColor & "!important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "  font-family:" & AppearMenuFontFamily & "!important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "  font-size:" & AppearMenuFontSize & "!important;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCr
        ' As in WriteStyleSheetsAdmin, this second ul#nav li block adds float, a 3px right margin
        ' and centring on top of the first.
        strPageTitleSub = strPageTitleSub & " ul#nav li " & vbCrLf
        strPageTitleSub = strPageTitleSub & " { " & vbCrLf
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         margin-right: 3px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         text-align: center;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf

        strPageTitleSub = strPageTitleSub & " ul#nav a" & vbCrLf
        strPageTitleSub = strPageTitleSub & " { " & vbCrLf
        strPageTitleSub = strPageTitleSub & "         float:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         width: 10em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         padding: 5px 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         background: #E7F1F8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         text-decoration:none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         color: #666;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf

        strPageTitleSub = strPageTitleSub & " ul#nav a:hover"
        strPageTitleSub = strPageTitleSub & " {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         background: #FFA826;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         color: #FFF;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf

        ' The active nav link keeps its white background under the pointer too. The :hover form in
        ' this rule is more specific than ul#nav a:hover above.
        strPageTitleSub = strPageTitleSub & " ul#nav li.activelink a,ul#nav li.activelink a:hover" & vbCrLf
        strPageTitleSub = strPageTitleSub & " {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         background: #FFF;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "         color: #003;" & vbCrLf
        strPageTitleSub = strPageTitleSub & " }" & vbCrLf

        ' As above, this reads the session's login type rather than sLoginType. A caller passing
        ' Student while the session holds another type gets no Topnav rules.
        If LCase(SessionCompany.LoginType) = LCase("Student") Then
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li{" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "        list-style-type:none;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           margin:0;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           padding:0 }" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav {" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "       margin-left:0px;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "          text-align:right}" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li{" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "        float:left;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           margin-right: 3px;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           text-align: center;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           background: #E7F1F8;" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           border: 1px solid #e5eff8" & vbCrLf
            strPageTitleSub = strPageTitleSub & "           }" & vbCrLf
            ' The Topnav link rule is written on one line here, with the same declarations as the
            ' multi-line version in WriteStyleSheetsAdmin.
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav a{float:left;width: 7em;padding: 5px 0;background: #E7F1F8;text-decoration:none;color: #666}" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav a:hover" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "{" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "background: " & AppearMenuHoverBackgroundColor & ";" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "color: " & AppearMenuFontHoverColor & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "}" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li.activelink a" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "{" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "background:" & AppearMenuBgColor & ";" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "}" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & "ul#Topnav li.selectedlink a" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "{" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "background: " & AppearMenuSelectedBackgroundColor & ";" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "Color:" & AppearMenuSelectedFontColor & ";" & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & vbCrLf
            strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & vbTab & "}" & vbCrLf
        End If
        ' Same plain-versus-theme BODY background choice as WriteStyleSheetsAdmin.
        If LCase(frmPrinter) = "plain" Then
            strPageTitleSub = strPageTitleSub & vbTab & "BODY {" & vbCr
            strPageTitleSub = strPageTitleSub & "       background-color: #ffffff;" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial;" & vbCr
            strPageTitleSub = strPageTitleSub & "       margin-left: 0px; margin-top: 0px" & vbCr
            strPageTitleSub = strPageTitleSub & " }" & vbCr
        Else
            strPageTitleSub = strPageTitleSub & vbTab & "BODY {" & vbCr
            strPageTitleSub = strPageTitleSub & "       background-color: " & AppearPageBgColor & ";" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
            strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial;" & vbCr
            strPageTitleSub = strPageTitleSub & "       margin-left: 0px; margin-top: 0px" & vbCr
            strPageTitleSub = strPageTitleSub & " }" & vbCr
        End If
        strPageTitleSub = strPageTitleSub & vbTab & "TD {" & vbCr
        strPageTitleSub = strPageTitleSub & "       text-decoration: none; " & vbCr
        strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial" & vbCr
        strPageTitleSub = strPageTitleSub & "       }" & vbCr
        strPageTitleSub = strPageTitleSub & vbTab & "A {" & vbCr
        strPageTitleSub = strPageTitleSub & "       color: #003399;" & vbCr
        strPageTitleSub = strPageTitleSub & "       font-size:" & AppearFontSize & ";" & vbCr
        strPageTitleSub = strPageTitleSub & "       text-decoration: none;" & vbCr
        strPageTitleSub = strPageTitleSub & "       font-family: " & AppearFontFamily & ", arial" & vbCr
        strPageTitleSub = strPageTitleSub & "       }" & vbCr
        ' The menulink, menulink_wide and selected rules match WriteStyleSheetsAdmin declaration
        ' for declaration.
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink { " & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 70px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuBgColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink:hover {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: outset 1px " & AppearBorderColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuFontHoverColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink_wide { " & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 100px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuBgColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulink_wide:hover {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: outset 1px " & AppearBorderColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuFontHoverColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulinkSelected {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 70px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuSelectedFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuSelectedBackgroundColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "A.menulinkSelected_wide {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "display: block;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "width: 100px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-align: " & AppearMenuTextAlign & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "letter-spacing:" & AppearMenuTextLetterSpacing & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "text-decoration: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-family:" & AppearMenuFontFamily & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-size:" & AppearMenuFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "font-weight: none;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "border: solid 1px " & AppearBorderColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "padding-left:1ex;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "color:" & AppearMenuSelectedFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & vbTab & "background-color:" & AppearMenuSelectedBackgroundColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCrLf
        ' From here the #Contemp table, caption, row and cell rules repeat those of
        ' WriteStyleSheetsAdmin.
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp table {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "width:99%;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-right:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:1em auto;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-collapse:collapse;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & ".ContempSmall table {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "width:99%;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-right:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:0.5em auto;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-collapse:collapse;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp table.noborder {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "width:99%;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:0em auto;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-right:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-botttom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.noborder {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearMenuFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em .6em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp table.hidden {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "visibility:hidden;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp caption {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color: #9ba9b4;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-size:.94em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "letter-spacing:.1em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:1em 0 0 0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "caption-side:top;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:center;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tr.odd td" & vbTab & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f7fbff" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tr.hidden" & vbTab & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "visibility:hidden;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tr.odd .column1" & vbTab & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f4f9fe;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp.column1" & vbTab & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f9fcfe;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em .6em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf


        ' Only divOrganizationParentChild and divOrganizationParentChild1 to 5 get cell rules
        ' here.
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild1 td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild2 td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild3 td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild4 td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf
        strPageTitleSub = strPageTitleSub & "    #divOrganizationParentChild5 td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf

        ' ContempSmall cells take the theme FontColor with .1em padding, as in the first method.
        strPageTitleSub = strPageTitleSub & vbTab & ".ContempSmall td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.1em .1em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf

        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.borderTop {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#678197;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-top:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em .6em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp input {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp file {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp select {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearFontColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.right {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:right;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.left {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.center {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: center;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.hidden {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "visibility:hidden;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.noleftborder {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.noleftborderAlignleft {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent300 {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:300;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent200 {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:100;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent100 {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:100;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.AlignleftIndent50 {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding-left:50;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align: left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp td.hide {display:none}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp th {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-weight:normal;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:" & AppearTableTitleBgColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:" & AppearTableTitleTextColor & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-size:" & AppearFontSize & ";" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-weight:bold;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom: 1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:.3em 1em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp th.hide {display:none}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp thead th {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f4f9fe;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:center;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font:bold 1.2em/2em 'Century Gothic','Trebuchet MS',Arial,Helvetica,sans-serif;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#66a3d3" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tfoot th {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:center;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "background:#f4f9fe;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tfoot th strong {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font:bold 1.2em 'Century Gothic','Trebuchet MS',Arial,Helvetica,sans-serif;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "margin:.5em .5em .5em 0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#66a3d3;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp tfoot th em {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:#f03b58;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-weight: bold;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-size: 1.1em;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "font-style: normal;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbTab & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp  TR.white_line {background-color:" & AppearTableBgColor & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "#Contemp TR.inverse_line {background-color:" & AppearTableLineInverseColor & "}" & vbCrLf


        ' Calander
        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_container" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border: 1px solid #646464;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_container th" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_container td" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  inherit: false;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-top:    0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-right:  0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-bottom: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-left:   0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_other .ajax__calendar_day, .MyCalendar .ajax__calendar_other .ajax__calendar_year" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_hover .ajax__calendar_day, .MyCalendar .ajax__calendar_hover .ajax__calendar_month, .MyCalendar .ajax__calendar_hover .ajax__calendar_year" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & "#Contemp .MyCalendar .ajax__calendar_active .ajax__calendar_day, .MyCalendar .ajax__calendar_active .ajax__calendar_month, .MyCalendar .ajax__calendar_active .ajax__calendar_year" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  font-weight: bold;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_container" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border: 1px solid #646464;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_container th" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_container td" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  inherit: false;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-color: white;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-top:    0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-right:  0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-bottom: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-left:   0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_other .ajax__calendar_day, .MyCalendar .ajax__calendar_other .ajax__calendar_year" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_hover .ajax__calendar_day, .MyCalendar .ajax__calendar_hover .ajax__calendar_month, .MyCalendar .ajax__calendar_hover .ajax__calendar_year" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf

        strPageTitleSub = strPageTitleSub & ".ContempSmall .MyCalendar .ajax__calendar_active .ajax__calendar_day, .MyCalendar .ajax__calendar_active .ajax__calendar_month, .MyCalendar .ajax__calendar_active .ajax__calendar_year" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color: black;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  font-weight: bold;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding: 0px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left:0px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf
        ' End of calander
        strPageTitleSub = strPageTitleSub & ".ReportControl" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-color:green;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-image:url(rs.aspx?image=Toolbar.Toolgrad.gif); " & vbCrLf
        strPageTitleSub = strPageTitleSub & "  background-repeat:repeat-x; border:1px solid #95B7F3;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  color:blue;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  font-family:Arial;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  font-size:65%;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  padding-left:5px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & ".ReportControl Table" & vbCrLf
        strPageTitleSub = strPageTitleSub & "{" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom-color: #94B6F7;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom-style:solid;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-bottom-width:1px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left-color: #94B6F7;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "border-left-style:solid;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-left-width:1px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-right-color: #94B6F7;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-right-style:solid;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-right-width:1px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-top-color: #94B6F7;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "border-top-style:solid;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "  border-top-width:1px;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "}" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & ".ReportControl td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "color:green;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-bottom:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "border-left:1px solid #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & vbTab & "text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbTab & "}" & vbTab & vbCrLf

        ' RadListBox MediaSourceImportModule
        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource table {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-collapse:collapse;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-top:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-right:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "      margin:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }" & vbCrLf

        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "      padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf

        strPageTitleSub = strPageTitleSub & "    #RadListBoxCurriculum table {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-collapse:collapse;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-top:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-right:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "      margin:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }" & vbCrLf

        strPageTitleSub = strPageTitleSub & "    #RadListBoxCurriculum td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "      padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf

        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource1 td {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-bottom:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-left:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        text-align:left;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "      padding:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }    " & vbCrLf

        strPageTitleSub = strPageTitleSub & "    #RadListBoxSource1 table {" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-collapse:collapse;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-top:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "        border-right:1px none #e5eff8;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "      margin:0;" & vbCrLf
        strPageTitleSub = strPageTitleSub & "    }" & vbCrLf

        ' Other
        strPageTitleSub = strPageTitleSub & "a:hover {color:#003399; text-decoration:underline; cursor:pointer;}" & vbCr
        ' The single .my-image rule gives a black border and no padding. The first method also
        ' adds 5px of padding from its earlier rule.
        strPageTitleSub = strPageTitleSub & ".my-image{background-color: #ffffff;border: solid 1px black !important;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".insidestuff {padding-left:100px;padding-top:5px;padding-bottom:5px;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".ScreenLabelBold {font-weight:bold;}" & vbCr


        ' The panel and box rules are written once here, and .alignright is not among them.
        strPageTitleSub = strPageTitleSub & ".panelleft { padding:10px; border: 1px solid #e5eff8;text-align:left;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".panelleft legend { font-weight:bold;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".box { border: 1px solid #e5eff8;padding:10px;text-align:center; }" & vbCr
        strPageTitleSub = strPageTitleSub & ".boxleft { border: 1px solid #e5eff8;padding:10px;text-align:left;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".centernoborder {text-align:center;}" & vbCr
        strPageTitleSub = strPageTitleSub & ".pad3 { padding:3px; }" & vbCr
        strPageTitleSub = strPageTitleSub & "TEXTAREA, INPUT[type='text'] { font-family:Helvetica Neue, Lucida Grande, Segoe UI, Arial, Helvetica, Verdana, sans-serif; }" & vbCr

        ' The same centred panel at the theme page width as in the first method.
        strPageTitleSub = strPageTitleSub & ".outerpanelclass {margin: 0 auto;text-align:left;padding:5px;width:" & frmAppearPageWidthSub & "px}" & vbCr
        ' panelleftgridcolor is written here even though this method writes no radgridclass rules.
        strPageTitleSub = strPageTitleSub & ".panelleftgridcolor{    text-align:left;padding:10px;border:1px solid black;background:" & AppearTableTitleBgColor & "}" & vbCr
        ' The style block closes with CR LF, unlike the CR-only endings just above it.
        strPageTitleSub = strPageTitleSub & vbTab & "</style>" & vbCrLf
        strPageTitleSub = strPageTitleSub & vbCrLf

        ' When the lookup failed, execution never gets here, because Response.End has already
        ' ended the request.
        Return strPageTitleSub

    End Function

    ''' <summary>
    ''' Records the user's current role and refreshes the session. First it fills in whichever
    ''' student id was not supplied. Then, unless the role is administratordefault, it replaces the
    ''' tblCurrentRole row for the student. Finally it reloads session configuration and theme. It
    ''' always returns True, and any failure surfaces as an exception.
    ''' </summary>
    Public Function AssignAllRolesAndThemesV1(ByVal sLoginType As String, _
                                              ByVal StudentIdPrimary As String, _
                                              ByVal sStudentId As String, _
                                              ByVal RoleId As String, _
                                              ByVal CompanyId As String) As Boolean

        ' Holds the delete statement first and is then reassigned to the insert text.
        Dim iSQL As String = String.Empty
        ' Opens the shared connection, which throws if an earlier call left it open.
        cn1.Open()
        ' The Try covers only the id lookup on cn1. The role rewrite below uses its own
        ' connections.
        Try
        ' In Visual Basic, comparing Nothing with String.Empty gives True, so a Nothing id counts
        ' as empty. sStudentId takes priority when both ids are given.
        If Not sStudentId = String.Empty Then
            ' Parameters from any earlier use of the shared command are removed before new ones
            ' are added.
            cmd1.Parameters.Clear()
            ' Finds the primary id for the given StudentId within the company passed as CompanyId.
            cmd1.commandtext = "SELECT StudentIdPrimary FROM tblStudent WHERE StudentId = @StudentId AND CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@StudentId", sStudentId)
            ' This lookup uses the CompanyId argument, not the session company.
            cmd1.Parameters.AddWithValue("@CompanyId", CompanyId)
            ' ExecuteScalar returns Nothing when no student matches and DBNull when the column is
            ' null. Either one is stored in the session as it is.
            SessionCompany.StudentIdPrimary = cmd1.ExecuteScalar
        ElseIf Not StudentIdPrimary = String.Empty Then
            ' This branch runs only when sStudentId is empty or Nothing. The first branch sets
            ' only StudentIdPrimary in the session, and this one only StudentId.
            cmd1.Parameters.Clear()
            ' The reverse lookup returns the StudentId that belongs to the given StudentIdPrimary
            ' in the same company.
            cmd1.commandtext = "SELECT StudentId FROM tblStudent WHERE StudentIdPrimary = @StudentIdPrimary AND CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@StudentIdPrimary", StudentIdPrimary)
            cmd1.Parameters.AddWithValue("@CompanyId", CompanyId)
            SessionCompany.StudentId = cmd1.ExecuteScalar
            ' The delete and insert below key on the student id found here.
            sStudentId = SessionCompany.StudentId
        End If
        ' The Finally closes cn1 even if either lookup throws, so the next method that opens it
        ' on this instance can still do so.
        Finally
            cn1.Close()
        End Try

        ' The value administratordefault, in any letter case, skips the role rewrite and leaves
        ' any existing tblCurrentRole row in place. RoleId is not trimmed here, so a value with
        ' surrounding spaces does not match.
        If Not LCase(RoleId) = "administratordefault" Then

            ' Delete followed by insert keeps at most one current role row per student and
            ' company, as far as this code goes. The two statements run on separate connections
            ' with no transaction, so if the insert fails the student is left with no
            ' tblCurrentRole row.
            iSQL = "Delete from tblCurrentRole" & _
                                   " where StudentId = @StudentId" & _
                                   " and CompanyId = @CompanyId"

            ' Using disposes cn2 and cmd2 even when the statement throws, so unlike cn1 these
            ' connections are never left open.
            Using cn2 As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                ' cmd2 is created from cn2, so it is already bound to that connection.
                Using cmd2 As SqlCommand = cn2.CreateCommand()
                    cmd2.CommandType = CommandType.Text
                    ' ToString on a String returns the same text.
                    cmd2.CommandText = iSQL.ToString
                    ' If() sends an empty string instead of Nothing, so the statement always has
                    ' both parameters. The delete keys on sStudentId, which holds the id looked
                    ' up above when only StudentIdPrimary was supplied.
                    cmd2.Parameters.AddWithValue("@StudentId", If(sStudentId, String.Empty))
                    ' The delete scopes by SessionCompany.CompanyID, while the lookup above used
                    ' the CompanyId argument. The two must hold the same company for the lookup
                    ' and the role rows to refer to the same student.
                    cmd2.Parameters.AddWithValue("@CompanyId", If(SessionCompany.CompanyID, String.Empty))
                    ' The connection opens only after the command is fully prepared, so it stays
                    ' open for this one statement.
                    cn2.Open()
                    ' ExecuteScalar only runs the statement here, and its result is discarded.
                    cmd2.ExecuteScalar()
                    ' This explicit Close runs before the Using blocks dispose the command and
                    ' connection.
                    cn2.Close()
                End Using
            End Using

            ' The new row is written only when a student id was given or found. A call whose
            ' StudentIdPrimary matches no student adds nothing.
            If Not sStudentId = String.Empty Then
                ' Insert New Roll Assignment
                iSQL = "INSERT INTO tblCurrentRole "
                ' Six columns and six parameters, matched by position in the VALUES list.
                iSQL = iSQL & "(RoleId, LoginType, StudentId, CompanyId, CreateUser, CreateDate) "
                iSQL = iSQL & "VALUES "
                iSQL = iSQL & "(@RoleId,  @LoginType,  @StudentId, @CompanyId,  @CreateUser, @CreateDate)"
                Using cn2 As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                    Using cmd2 As SqlCommand = cn2.CreateCommand()
                        cmd2.CommandType = CommandType.Text
                        ' These names lack '@'. SqlClient adds it, so they bind to @RoleId and the
                        ' others just as the '@' names below do.
                        cmd2.Parameters.AddWithValue("RoleId", RoleId)
                        ' The login type is stored as passed. The Dept and Admin name mapping of
                        ' the style methods does not apply here.
                        cmd2.Parameters.AddWithValue("LoginType", sLoginType)
                        cmd2.Parameters.AddWithValue("StudentId", sStudentId)
                        ' The row takes the session company, matching the delete above.
                        cmd2.Parameters.AddWithValue("CompanyId", SessionCompany.CompanyID)
                        ' The student is recorded as the creator of their own role row. CreateDate
                        ' comes from Now, the web server's local time.
                        cmd2.Parameters.Add(New SqlParameter("@CreateUser", sStudentId))
                        cmd2.Parameters.Add(New SqlParameter("@CreateDate", Now))
                        ' CommandText can be set after the parameters, because only the command's
                        ' state at execution matters.
                        cmd2.CommandText = iSQL.ToString
                        cn2.Open()
                        ' The insert returns no rows, so ExecuteScalar only runs the statement.
                        cmd2.ExecuteScalar()
                        cn2.Close()
                    End Using
                End Using
            End If

        End If

        ' Assign Variables
        SessionConfigure.AssignVariablesV2(CompanyId)
        ' The session is refreshed after the role row is written, using the CompanyId argument for
        ' configuration and theme.
        SessionCompanyTheme.AssignVariables(CompanyId, sLoginType)

        Dim b = New RolesFunctions
        ' This reloads company session values with the login type already in the session, not the
        ' sLoginType argument, and passes zeros for the last four arguments.
        SessionCompany.AssignVariablesV1(SessionCompany.CompanyID, sStudentId, SessionCompany.LoginType, 0, 0, 0, 0)
        Return True
    End Function

    ''' <summary>
    ''' Same steps as AssignAllRolesAndThemesV1. The refresh at the end also reloads company values
    ''' for the given login type, the roles for RoleId, and the theme placeholder values.
    ''' </summary>
    Public Function AssignAllRolesAndThemesV2(ByVal sLoginType As String, _
                                                ByVal StudentIdPrimary As String, _
                                                ByVal sStudentId As String, _
                                                ByVal RoleId As String, _
                                                ByVal CompanyId As String) As Boolean
        ' Same id lookup as AssignAllRolesAndThemesV1, on the shared connection and with the same
        ' open-state rule.
        cn1.Open()
        ' As in AssignAllRolesAndThemesV1, the Try covers only the lookup and closes cn1 on every
        ' path.
        Try
        ' sStudentId takes priority when both ids are supplied.
        If Not sStudentId = String.Empty Then
            cmd1.Parameters.Clear()
            cmd1.commandtext = "SELECT StudentIdPrimary FROM tblStudent WHERE StudentId = @StudentId AND CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@StudentId", sStudentId)
            cmd1.Parameters.AddWithValue("@CompanyId", CompanyId)
            SessionCompany.StudentIdPrimary = cmd1.ExecuteScalar
        ElseIf Not StudentIdPrimary = String.Empty Then
            cmd1.Parameters.Clear()
            cmd1.commandtext = "SELECT StudentId FROM tblStudent WHERE StudentIdPrimary = @StudentIdPrimary AND CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@StudentIdPrimary", StudentIdPrimary)
            cmd1.Parameters.AddWithValue("@CompanyId", CompanyId)
            SessionCompany.StudentId = cmd1.ExecuteScalar
            ' The looked-up id replaces the empty argument, so the role rows below key on it.
            sStudentId = SessionCompany.StudentId
        End If
        Finally
            cn1.Close()
        End Try

        ' The comparison is untrimmed, so only an exact administratordefault, in any case, skips
        ' the rewrite.
        If Not LCase(RoleId) = "administratordefault" Then

            ' sSql holds the delete first and is reassigned to the insert text below.
            Dim sSql As String = "Delete from tblCurrentRole" & _
                                " where StudentId = @StudentId" & _
                                " and CompanyId = @CompanyId"

            ' Same delete as AssignAllRolesAndThemesV1, keyed on sStudentId and the session's
            ' company.
            Using cn2 As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                Using cmd2 As SqlCommand = cn2.CreateCommand()
                    cmd2.CommandType = CommandType.Text
                    cmd2.CommandText = sSql.ToString
                    cmd2.Parameters.AddWithValue("@StudentId", If(sStudentId, String.Empty))
                    cmd2.Parameters.AddWithValue("@CompanyId", If(SessionCompany.CompanyID, String.Empty))
                    cn2.Open()
                    cmd2.ExecuteScalar()
                    cn2.Close()
                End Using
            End Using

            ' As in AssignAllRolesAndThemesV1, no id means no insert, although the delete above
            ' has already run with an empty StudentId.
            If Not sStudentId = String.Empty Then
                ' ReInsert/UPDATE
                ' Insert New Roll Assignment
                sSql = "INSERT INTO tblCurrentRole "
                sSql = sSql & "(RoleId, LoginType, StudentId, CompanyId, CreateUser, CreateDate) "
                sSql = sSql & "VALUES "
                sSql = sSql & "(@RoleId,  @LoginType,  @StudentId, @CompanyId,  @CreateUser, @CreateDate)"

                Using cn2 As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                    Using cmd2 As SqlCommand = cn2.CreateCommand()
                        cmd2.CommandType = CommandType.Text
                        ' The insert matches AssignAllRolesAndThemesV1 parameter for parameter.
                        cmd2.Parameters.AddWithValue("RoleId", RoleId)
                        cmd2.Parameters.AddWithValue("LoginType", sLoginType)
                        cmd2.Parameters.AddWithValue("StudentId", sStudentId)
                        cmd2.Parameters.AddWithValue("CompanyId", SessionCompany.CompanyID)
                        cmd2.Parameters.Add(New SqlParameter("@CreateUser", sStudentId))
                        cmd2.Parameters.Add(New SqlParameter("@CreateDate", Now))
                        cmd2.CommandText = sSql.ToString
                        cn2.Open()
                        cmd2.ExecuteScalar()
                        cn2.Close()
                    End Using
                End Using
            End If
        End If

        ' Assign Variables
        SessionConfigure.AssignVariablesV2(CompanyId)
        ' Configuration and theme session values use the arguments, not the session copies.
        SessionCompanyTheme.AssignVariables(CompanyId, sLoginType)
        ' b is the roles helper that assigns roles for RoleId a few lines down.
        Dim b = New RolesFunctions
        ' This passes the CompanyId and sLoginType arguments, where AssignAllRolesAndThemesV1
        ' passes the session's values.
        SessionCompany.AssignVariablesV2(CompanyId, sLoginType)
        ' Roles are assigned even when RoleId is administratordefault and the tblCurrentRole
        ' rewrite above was skipped.
        b.AssignAllRolesV2(RoleId, CompanyId)
        ' The theme placeholder values are refreshed last, after the company values and the roles.
        SessionThemePlaceHolderName.AssignVariablesV2(CompanyId, sLoginType)
        ' Always True. A failure in any step surfaces as an exception instead.
        Return True
    End Function

    ''' <summary>
    ''' Same as AssignAllRolesAndThemesV2, except that RoleId is trimmed before the
    ''' administratordefault test.
    ''' </summary>
    Public Function AssignAllRolesAndThemesV3(ByVal sLoginType As String, _
                                                ByVal StudentIdPrimary As String, _
                                                ByVal sStudentId As String, _
                                                ByVal RoleId As String, _
                                                ByVal CompanyId As String) As Boolean
        ' Opens the shared connection for the id lookup, as in the other two versions, so cn1 must
        ' be closed when this method is entered.
        cn1.Open()
        Try
        If Not sStudentId = String.Empty Then
            cmd1.Parameters.Clear()
            cmd1.commandtext = "SELECT StudentIdPrimary FROM tblStudent WHERE StudentId = @StudentId AND CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@StudentId", sStudentId)
            cmd1.Parameters.AddWithValue("@CompanyId", CompanyId)
            SessionCompany.StudentIdPrimary = cmd1.ExecuteScalar
        ElseIf Not StudentIdPrimary = String.Empty Then
            cmd1.Parameters.Clear()
            cmd1.commandtext = "SELECT StudentId FROM tblStudent WHERE StudentIdPrimary = @StudentIdPrimary AND CompanyId = @CompanyId"
            cmd1.Parameters.AddWithValue("@StudentIdPrimary", StudentIdPrimary)
            cmd1.Parameters.AddWithValue("@CompanyId", CompanyId)
            SessionCompany.StudentId = cmd1.ExecuteScalar
            sStudentId = SessionCompany.StudentId
        End If
        Finally
            ' As in the other versions, cn1 is closed even when a lookup throws.
            cn1.Close()
        End Try

        ' Trim lets a padded value such as ' AdministratorDefault ' match. A Nothing RoleId throws
        ' NullReferenceException here, while the comparisons in AssignAllRolesAndThemesV1 and V2
        ' take the rewrite path instead.
        If Not LCase(RoleId.Trim) = "administratordefault" Then

            Dim sSql As String = "Delete from tblCurrentRole" & _
                                " where StudentId = @StudentId" & _
                                " and CompanyId = @CompanyId"

            ' The delete runs on a fresh connection that Using disposes, as in
            ' AssignAllRolesAndThemesV2.
            Using cn2 As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                Using cmd2 As SqlCommand = cn2.CreateCommand()
                    cmd2.CommandType = CommandType.Text
                    cmd2.CommandText = sSql.ToString
                    cmd2.Parameters.AddWithValue("@StudentId", If(sStudentId, String.Empty))
                    cmd2.Parameters.AddWithValue("@CompanyId", If(SessionCompany.CompanyID, String.Empty))
                    cn2.Open()
                    cmd2.ExecuteScalar()
                    cn2.Close()
                End Using
            End Using

            If Not sStudentId = String.Empty Then
                ' ReInsert/UPDATE
                ' Insert New Roll Assignment
                sSql = "INSERT INTO tblCurrentRole "
                sSql = sSql & "(RoleId, LoginType, StudentId, CompanyId, CreateUser, CreateDate) "
                sSql = sSql & "VALUES "
                sSql = sSql & "(@RoleId,  @LoginType,  @StudentId, @CompanyId,  @CreateUser, @CreateDate)"

                Using cn2 As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                    Using cmd2 As SqlCommand = cn2.CreateCommand()
                        cmd2.CommandType = CommandType.Text
                        ' The row stores the untrimmed RoleId. Only the test above uses the
                        ' trimmed form, so a value with spaces around it is saved with those
                        ' spaces.
                        cmd2.Parameters.AddWithValue("RoleId", RoleId)
                        cmd2.Parameters.AddWithValue("LoginType", sLoginType)
                        cmd2.Parameters.AddWithValue("StudentId", sStudentId)
                        cmd2.Parameters.AddWithValue("CompanyId", SessionCompany.CompanyID)
                        cmd2.Parameters.Add(New SqlParameter("@CreateUser", sStudentId))
                        cmd2.Parameters.Add(New SqlParameter("@CreateDate", Now))
                        cmd2.CommandText = sSql.ToString
                        cn2.Open()
                        cmd2.ExecuteScalar()
                        cn2.Close()
                    End Using
                End Using
            End If
        End If

        ' Assign Variables
        SessionConfigure.AssignVariablesV2(CompanyId)
        SessionCompanyTheme.AssignVariables(CompanyId, sLoginType)
        Dim b = New RolesFunctions
        SessionCompany.AssignVariablesV2(CompanyId, sLoginType)
        ' Roles are also assigned with the untrimmed RoleId.
        b.AssignAllRolesV2(RoleId, CompanyId)
        SessionThemePlaceHolderName.AssignVariablesV2(CompanyId, sLoginType)
        Return True
    End Function


    ''' <summary>
    ''' Returns the style block, unless ShowStyleSheets is False, followed by the header markup from
    ''' WriteHeaderV2, as one string. The style step runs first because it may replace frmPageWidth
    ''' and frmPageHeight with the theme values, and those are what the header receives.
    ''' </summary>
    Public Function DisplayV2(ByVal TypeOfHeader As HeaderTypeName, _
                            ByVal MenuName As String, _
                            ByVal pForm As System.Web.UI.HtmlControls.HtmlForm, _
                            ByRef StudentIdPrimary As String, _
                            ByVal sStudentId As String, _
                            ByRef frmPageWidth As Short, ByRef frmPageHeight As Short, _
                            ByVal frmAppearInnerTableWidth As String, _
                            ByVal PrinterFriendly As String, _
                            ByVal frmPageTitle As String, _
                            ByRef AppearTableBgColor As String, _
                            ByRef AppearTableTitleBgColor As String, _
                            ByRef AppearTableLineInverseColor As String, _
                            ByRef AppearTableTitleTextColor As String, _
                            ByVal sLoginType As String, _
                            ByVal RoleID As String, _
                            Optional ByVal ShowStyleSheets As Boolean = True, _
                            Optional ByVal RelativeFolder As String = "../" _
                            ) As String

        ' Stays empty when ShowStyleSheets is False, so the result is then the header markup
        ' alone.
        Dim strPageTitleSub As String = String.Empty
        If ShowStyleSheets = True Then
            ' frmPageWidth, frmPageHeight and the four table colours pass by reference, so the
            ' theme values also reach this method's caller. frmPageTitle is ByVal here, so a theme
            ' title reaches the header below but not the caller.
            strPageTitleSub = WriteStyleSheetsAdminV2(frmPageWidth, frmPageHeight, frmAppearInnerTableWidth, PrinterFriendly, frmPageTitle, AppearTableBgColor, AppearTableTitleBgColor, AppearTableLineInverseColor, AppearTableTitleTextColor, sLoginType)
        End If
        Dim b = New IncludeFunctions2
        ' frmPageWidth is passed twice, and the header is always built as a Content menu.
        Dim strResults As String = b.WriteHeaderV2(MenuName, _
                                                frmPageWidth, frmPageHeight, frmPageWidth, 0, 0, _
                                                frmPageTitle, _
                                                PrinterFriendly, _
                                                StudentIdPrimary, _
                                                RoleID, _
                                                RelativeFolder, _
                                                Content_Or_Catalog_Menu.Content)

        ' The header markup is appended after the style block, so the styles come before the
        ' elements they apply to.
        strPageTitleSub = strPageTitleSub & strResults
        Return strPageTitleSub
    End Function

    ''' <summary>
    ''' Same as DisplayV2, but the header comes from WriteHeaderV3, which is given a form created
    ''' here rather than pForm.
    ''' </summary>
    Public Function DisplayV3(ByVal TypeOfHeader As HeaderTypeName, _
                                ByVal MenuName As String, _
                                ByVal pForm As System.Web.UI.HtmlControls.HtmlForm, _
                                ByRef StudentIdPrimary As String, _
                                ByVal sStudentId As String, _
                                ByRef frmPageWidth As Short, ByRef frmPageHeight As Short, _
                                ByVal frmAppearInnerTableWidth As String, _
                                ByVal PrinterFriendly As String, _
                                ByVal frmPageTitle As String, _
                                ByRef AppearTableBgColor As String, _
                                ByRef AppearTableTitleBgColor As String, _
                                ByRef AppearTableLineInverseColor As String, _
                                ByRef AppearTableTitleTextColor As String, _
                                ByVal sLoginType As String, _
                                ByVal RoleID As String, _
                                Optional ByVal ShowStyleSheets As Boolean = True, _
                                Optional ByVal RelativeFolder As String = "../" _
                                ) As String

        ' As in DisplayV2, this stays empty unless the style step runs.
        Dim strPageTitleSub As String = String.Empty
        If ShowStyleSheets = True Then
            ' The same style call as DisplayV2. Width, height and table colours flow back to the
            ' caller by reference.
            strPageTitleSub = WriteStyleSheetsAdminV2(frmPageWidth, frmPageHeight, frmAppearInnerTableWidth, PrinterFriendly, frmPageTitle, AppearTableBgColor, AppearTableTitleBgColor, AppearTableLineInverseColor, AppearTableTitleTextColor, sLoginType)
        End If

        Dim b = New IncludeFunctions3
        ' Each call creates a new HtmlForm and adds it to this page's controls before the header
        ' is written, so calling DisplayV3 twice adds two forms.
        Dim pForm1 As New System.Web.UI.HtmlControls.HtmlForm
        ' Me.Page on a Page refers to the page itself, so the new form joins this page's own
        ' control tree.
        Me.Page.Controls.Add(pForm1)

        ' pForm1, not the pForm argument, goes to the header writer, and the page width again
        ' fills two argument slots.
        Dim strResults As String = b.WriteHeaderV3(MenuName, pForm1, _
                                                frmPageWidth, frmPageHeight, frmPageWidth, 0, 0, _
                                                frmPageTitle, _
                                                PrinterFriendly, _
                                                StudentIdPrimary, _
                                                RoleID, _
                                                RelativeFolder, _
                                                Content_Or_Catalog_Menu.Content)

        ' The style block comes first and the header after it, as in DisplayV2.
        strPageTitleSub = strPageTitleSub & strResults
        Return strPageTitleSub
    End Function

    ''' <summary>
    ''' String names for the menu kind passed to the header writers. Both Display methods pass
    ''' Content.
    ''' </summary>
    Public Class Content_Or_Catalog_Menu
        ''' <summary>
        ''' Both Display methods pass this value to their header writers.
        ''' </summary>
        Public Const Content As String = "Content"
        ''' <summary>
        ''' Catalog is also available to callers, but neither Display method here passes it.
        ''' </summary>
        Public Const Catalog As String = "Catalog"
    End Class

End Class
