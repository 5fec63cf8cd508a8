' Loads a company's display theme (page sizes, colours, fonts and menu styling) from the tblTheme
' table and keeps each value in the ASP.NET session, so later pages in the same session can read
' it without going back to the database. AssignVariables is the only loader: it first looks for a
' theme assigned to the caller's login type, then falls back to the company's theme assigned to
' 'all', and finally to hard-coded defaults. Each value is written through a shared property whose
' getter and setter read and write HttpContext.Current.Session under a fixed key string.
' AssignVariables must therefore run inside a request that has session state, and before any page
' reads the properties; until then every getter returns String.Empty.
Option Strict On
Imports System.Data.SqlClient
Imports System.Web

''' <summary>
''' SessionTheme Class
'''
''' AssignVariables(string sCompanyId, string sLoginType);
'''		READS AN ADO.NET DATAREADER TO ASSIGN THE THEME VARIABLES TO SessionTheme.XXXX
''' </summary>
Public Class SessionTheme

    ''' <summary>
    ''' Each of these shared fields holds the session key used by the property of the same name
    ''' without the underscore. The key text matches the property name, so renaming a property does
    ''' not change its key, but editing a field's string moves the value to a new key, and values
    ''' stored under the old key by earlier requests in the same session become unreachable.
    ''' </summary>
    Private Shared _ThemeId As String = "ThemeId"
    Private Shared _PageTitle As String = "PageTitle"
    Private Shared _PageWidth As String = "PageWidth"
    Private Shared _PageHeight As String = "PageHeight"
    Private Shared _PageBarColor As String = "PageBarColor"
    Private Shared _HelpTextColor As String = "HelpTextColor"
    Private Shared _InnerTableWidth As String = "InnerTableWidth"
    Private Shared _PageBgColor As String = "PageBgColor"
    Private Shared _MenuBgColor As String = "MenuBgColor"
    Private Shared _TableBgColor As String = "TableBgColor"
    Private Shared _TableLineInverseColor As String = "TableLineInverseColor"
    Private Shared _TableTitleBgColor As String = "TableTitleBgColor"
    Private Shared _TableTitleTextColor As String = "TableTitleTextColor"
    Private Shared _CourseTitleLinkColor As String = "CourseTitleLinkColor"
    Private Shared _CourseTitleLinkHoverColor As String = "CourseTitleLinkHoverColor"
    Private Shared _FontSize As String = "FontSize"
    Private Shared _FontFamily As String = "FontFamily"
    Private Shared _FontColor As String = "FontColor"
    Private Shared _MenuFontSize As String = "MenuFontSize"
    Private Shared _MenuFontFamily As String = "MenuFontFamily"
    Private Shared _MenuFontColor As String = "MenuFontColor"
    Private Shared _MenuFontHoverColor As String = "MenuFontHoverColor"
    Private Shared _MenuHoverBackgroundColor As String = "MenuHoverBackgroundColor"
    Private Shared _MenuTextAlign As String = "MenuTextAlign"
    Private Shared _MenuTextLetterSpacing As String = "MenuTextLetterSpacing"
    Private Shared _MenuBorderColor As String = "MenuBorderColor"
    Private Shared _MenuBackgroundColor As String = "MenuBackgroundColor"
    Private Shared _MenuSelectedFontColor As String = "MenuSelectedFontColor"
    Private Shared _MenuSelectedBackgroundColor As String = "MenuSelectedBackgroundColor"

    ''' <summary>
    ''' Fills every theme property for one company and login type, and returns True whenever it
    ''' reaches its end. The outcome shows up in the session values, not in the return value, and
    ''' the three possible sources are tried in a fixed order: the login-type theme, the company's
    ''' 'all' theme, then constants.
    ''' </summary>
    Public Shared Function AssignVariables(ByVal sCompanyId As String, ByVal sLoginType As String) As Boolean
        Dim TheConnection As New Connection()
        Dim TheReader As SqlDataReader
        Dim TheCommand As SqlCommand
        Dim TheConnection_SQL As SqlConnection = Nothing
        Dim TheConnectionString As String
        Dim TheSql As String
        Dim TheError As String
        Dim theAssign As String

        TheReader = Nothing

        ' The comparison is case-insensitive because both sides are lowered, so "DEPT" and "dept"
        ' both become "Department". Any other login type, such as "Admin", is passed through
        ' unchanged as the ThemeAssign value.
        If LCase(sLoginType) = LCase("Dept") Then
            theAssign = "Department"
        Else
            theAssign = sLoginType
        End If

        ' ThemeAssign and CompanyId are bound as parameters below, so the login type and company
        ' id reach the database as values, not as SQL text.
        TheSql = "SELECT * From tblTheme Where ThemeAssign = @ThemeAssign and CompanyId=@CompanyId"

        Try
            ' A missing "AdminDBConnectionString" entry fails here, inside the Try, so it ends up
            ' in the Catch branch like any database error.
            TheConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString

            TheConnection_SQL = New SqlConnection(TheConnectionString)
            ' The connection opened here is reused for the 'all' query in the fallback branch. It
            ' is closed after the Try block.
            TheConnection_SQL.Open()

            TheCommand = New SqlCommand(TheSql, TheConnection_SQL)
            ' AddWithValue infers the parameter types from the .NET values, and both arguments
            ' here are strings.
            TheCommand.Parameters.AddWithValue("@ThemeAssign", theAssign)
            TheCommand.Parameters.AddWithValue("@CompanyId", sCompanyId)
            TheReader = TheCommand.ExecuteReader()

            ' Only the first row is read. If several rows match the same ThemeAssign and
            ' CompanyId, the one the database happens to return first is used.
            If TheReader.Read = True Then

                ' ThemeId is the only column copied without a DBNull check. CStr on a DBNull value
                ' throws InvalidCastException, so a matched row with a null ThemeId sends control
                ' to the Catch.
                ThemeId = CStr(TheReader("ThemeId"))
                ' Every other column is copied only when it is not null. A null column leaves that
                ' property at whatever the session already held from an earlier call, or
                ' String.Empty if it was never set. It is not reset to a default.
                If Not IsDBNull(TheReader("PageTitle")) Then PageTitle = CStr(TheReader("PageTitle"))

                If Not IsDBNull(TheReader("PageWidth")) Then PageWidth = CStr(TheReader("PageWidth"))

                If Not IsDBNull(TheReader("PageHeight")) Then PageHeight = CStr(TheReader("PageHeight"))

                If Not IsDBNull(TheReader("PageBgColor")) Then PageBgColor = CStr(TheReader("PageBgColor"))

                If Not IsDBNull(TheReader("PageBarColor")) Then PageBarColor = CStr(TheReader("PageBarColor"))

                If Not IsDBNull(TheReader("HelpTextColor")) Then HelpTextColor = CStr(TheReader("HelpTextColor"))

                If Not IsDBNull(TheReader("InnerTableWidth")) Then InnerTableWidth = CStr(TheReader("InnerTableWidth"))

                If Not IsDBNull(TheReader("TableBgColor")) Then TableBgColor = CStr(TheReader("TableBgColor"))

                If Not IsDBNull(TheReader("TableLineInverseColor")) Then TableLineInverseColor = CStr(TheReader("TableLineInverseColor"))

                If Not IsDBNull(TheReader("CourseTitleLinkColor")) Then CourseTitleLinkColor = CStr(TheReader("CourseTitleLinkColor"))

                If Not IsDBNull(TheReader("CourseTitleLinkHoverColor")) Then CourseTitleLinkHoverColor = CStr(TheReader("CourseTitleLinkHoverColor"))

                If Not IsDBNull(TheReader("TableTitleBgColor")) Then TableTitleBgColor = CStr(TheReader("TableTitleBgColor"))

                If Not IsDBNull(TheReader("TableTitleTextColor")) Then TableTitleTextColor = CStr(TheReader("TableTitleTextColor"))

                '-----------------------------------------------------------------------------------------
                ' Assigns The Font And Menu Variables.
                '-----------------------------------------------------------------------------------------

                If Not IsDBNull(TheReader("FontSize")) Then FontSize = CStr(TheReader("FontSize"))

                ' The font and menu columns follow the same rule: skip on null and keep the
                ' previous session value.
                If Not IsDBNull(TheReader("FontFamily")) Then FontFamily = CStr(TheReader("FontFamily"))

                If Not IsDBNull(TheReader("FontColor")) Then FontColor = CStr(TheReader("FontColor"))

                ' In this branch MenuBgColor is read among the font and menu columns, while the
                ' 'all' branch reads it among the page and table colours. Only the order of the
                ' session writes differs; the set of columns copied is the same.
                If Not IsDBNull(TheReader("MenuBgColor")) Then MenuBgColor = CStr(TheReader("MenuBgColor"))

                If Not IsDBNull(TheReader("MenuFontSize")) Then MenuFontSize = CStr(TheReader("MenuFontSize"))

                If Not IsDBNull(TheReader("MenuFontFamily")) Then MenuFontFamily = CStr(TheReader("MenuFontFamily"))

                If Not IsDBNull(TheReader("MenuFontColor")) Then MenuFontColor = CStr(TheReader("MenuFontColor"))

                If Not IsDBNull(TheReader("MenuFontHoverColor")) Then MenuFontHoverColor = CStr(TheReader("MenuFontHoverColor"))

                If Not IsDBNull(TheReader("MenuHoverBackgroundColor")) Then MenuHoverBackgroundColor = CStr(TheReader("MenuHoverBackgroundColor"))

                If Not IsDBNull(TheReader("MenuFontSize")) Then MenuFontSize = CStr(TheReader("MenuFontSize"))

                If Not IsDBNull(TheReader("MenuFontFamily")) Then MenuFontFamily = CStr(TheReader("MenuFontFamily"))

                If Not IsDBNull(TheReader("MenuFontColor")) Then MenuFontColor = CStr(TheReader("MenuFontColor"))

                If Not IsDBNull(TheReader("MenuFontHoverColor")) Then MenuFontHoverColor = CStr(TheReader("MenuFontHoverColor"))

                If Not IsDBNull(TheReader("MenuHoverBackgroundColor")) Then MenuHoverBackgroundColor = CStr(TheReader("MenuHoverBackgroundColor"))

                If Not IsDBNull(TheReader("MenuTextAlign")) Then MenuTextAlign = CStr(TheReader("MenuTextAlign"))

                If Not IsDBNull(TheReader("MenuTextLetterSpacing")) Then MenuTextLetterSpacing = CStr(TheReader("MenuTextLetterSpacing"))

                If Not IsDBNull(TheReader("MenuBorderColor")) Then MenuBorderColor = CStr(TheReader("MenuBorderColor"))

                If Not IsDBNull(TheReader("MenuBackgroundColor")) Then MenuBackgroundColor = CStr(TheReader("MenuBackgroundColor"))

                If Not IsDBNull(TheReader("MenuSelectedFontColor")) Then MenuSelectedFontColor = CStr(TheReader("MenuSelectedFontColor"))

                If Not IsDBNull(TheReader("MenuSelectedBackgroundColor")) Then MenuSelectedBackgroundColor = CStr(TheReader("MenuSelectedBackgroundColor"))

            Else 'The theme is not set.
                'Still need to set some Menu vars. Other page will look to these.

                TheReader.Close()

                ' The first reader is closed and the connection is closed and reopened before the
                ' second command runs on the same connection object.
                TheConnection_SQL.Close()

                ' Only the company id is a parameter. The 'all' assignment is a literal in the
                ' SQL, so this query finds the company-wide theme whatever the login type was.
                TheSql = "SELECT * From tblTheme Where ThemeAssign = 'all' and CompanyId=@CompanyId"
                TheCommand = New SqlCommand(TheSql, TheConnection_SQL)
                TheCommand.Parameters.AddWithValue("@CompanyId", sCompanyId)

                ' The connection is reopened here because it was closed above, before the second
                ' ExecuteReader.
                TheConnection_SQL.Open()
                TheReader = TheCommand.ExecuteReader()

                If TheReader.Read = True Then

                    ' Unlike the first branch, this uses ToString, so a null ThemeId becomes
                    ' String.Empty instead of throwing.
                    ThemeId = TheReader("ThemeId").ToString
                    ' The remaining columns use the same null-skipping copy as the login-type
                    ' branch, so a partly filled 'all' row mixes stored values with whatever the
                    ' session already held.
                    If Not IsDBNull(TheReader("PageTitle")) Then PageTitle = CStr(TheReader("PageTitle"))

                    If Not IsDBNull(TheReader("PageWidth")) Then PageWidth = CStr(TheReader("PageWidth"))

                    If Not IsDBNull(TheReader("PageHeight")) Then PageHeight = CStr(TheReader("PageHeight"))

                    If Not IsDBNull(TheReader("PageBarColor")) Then PageBarColor = CStr(TheReader("PageBarColor"))

                    If Not IsDBNull(TheReader("HelpTextColor")) Then HelpTextColor = CStr(TheReader("HelpTextColor"))

                    If Not IsDBNull(TheReader("InnerTableWidth")) Then InnerTableWidth = CStr(TheReader("InnerTableWidth"))

                    If Not IsDBNull(TheReader("PageBgColor")) Then PageBgColor = CStr(TheReader("PageBgColor"))

                    If Not IsDBNull(TheReader("MenuBgColor")) Then MenuBgColor = CStr(TheReader("MenuBgColor"))

                    If Not IsDBNull(TheReader("TableBgColor")) Then TableBgColor = CStr(TheReader("TableBgColor"))

                    If Not IsDBNull(TheReader("TableLineInverseColor")) Then TableLineInverseColor = CStr(TheReader("TableLineInverseColor"))

                    If Not IsDBNull(TheReader("TableTitleBgColor")) Then TableTitleBgColor = CStr(TheReader("TableTitleBgColor"))

                    If Not IsDBNull(TheReader("TableTitleTextColor")) Then TableTitleTextColor = CStr(TheReader("TableTitleTextColor"))

                    If Not IsDBNull(TheReader("CourseTitleLinkColor")) Then CourseTitleLinkColor = CStr(TheReader("CourseTitleLinkColor"))

                    If Not IsDBNull(TheReader("CourseTitleLinkHoverColor")) Then CourseTitleLinkHoverColor = CStr(TheReader("CourseTitleLinkHoverColor"))

                    If Not IsDBNull(TheReader("FontSize")) Then FontSize = CStr(TheReader("FontSize"))

                    If Not IsDBNull(TheReader("FontFamily")) Then FontFamily = CStr(TheReader("FontFamily"))

                    If Not IsDBNull(TheReader("FontColor")) Then FontColor = CStr(TheReader("FontColor"))

                    If Not IsDBNull(TheReader("MenuFontSize")) Then MenuFontSize = CStr(TheReader("MenuFontSize"))

                    If Not IsDBNull(TheReader("MenuFontFamily")) Then MenuFontFamily = CStr(TheReader("MenuFontFamily"))

                    If Not IsDBNull(TheReader("MenuFontColor")) Then MenuFontColor = CStr(TheReader("MenuFontColor"))

                    If Not IsDBNull(TheReader("MenuFontHoverColor")) Then MenuFontHoverColor = CStr(TheReader("MenuFontHoverColor"))

                    If Not IsDBNull(TheReader("MenuHoverBackgroundColor")) Then MenuHoverBackgroundColor = CStr(TheReader("MenuHoverBackgroundColor"))

                    If Not IsDBNull(TheReader("MenuTextAlign")) Then MenuTextAlign = CStr(TheReader("MenuTextAlign"))

                    If Not IsDBNull(TheReader("MenuTextLetterSpacing")) Then MenuTextLetterSpacing = CStr(TheReader("MenuTextLetterSpacing"))

                    If Not IsDBNull(TheReader("MenuBorderColor")) Then MenuBorderColor = CStr(TheReader("MenuBorderColor"))

                    If Not IsDBNull(TheReader("MenuBackgroundColor")) Then MenuBackgroundColor = CStr(TheReader("MenuBackgroundColor"))

                    If Not IsDBNull(TheReader("MenuSelectedFontColor")) Then MenuSelectedFontColor = CStr(TheReader("MenuSelectedFontColor"))

                    If Not IsDBNull(TheReader("MenuSelectedBackgroundColor")) Then MenuSelectedBackgroundColor = CStr(TheReader("MenuSelectedBackgroundColor"))

                Else

                    ' This branch runs only when neither query returned a row. Unlike the two
                    ' database branches, it sets every property unconditionally. ThemeId becomes
                    ' the string "-1" here, which callers can compare against to tell that no
                    ' stored theme row was found.
                    ThemeId = CStr(-1)
                    ' The page title here is not a constant; it is whatever
                    ' SessionCompany.CompanyName returns at the time of the call.
                    PageTitle = SessionCompany.CompanyName
                    ' Numeric defaults are stored as their string forms through CStr, so PageWidth
                    ' holds "1000" and the getter later returns "1000", not a number.
                    PageWidth = CStr(1000)
                    PageHeight = CStr(800)
                    ' The colour defaults are hex digits without a leading '#', apart from
                    ' FontColor below. Code that builds markup from these properties has to handle
                    ' both forms, because stored theme rows may use either one.
                    PageBarColor = "BBD9BB"
                    HelpTextColor = "000080"
                    InnerTableWidth = CStr(720)
                    PageBgColor = "B4B4A4"
                    MenuBgColor = "BBD9BB"
                    TableBgColor = "ffffff"
                    TableLineInverseColor = "F4F3EE"
                    TableTitleBgColor = "3F3C29"
                    TableTitleTextColor = "ffffff"
                    CourseTitleLinkColor = "003399"
                    CourseTitleLinkHoverColor = "99CC00"
                    FontSize = CStr(11)
                    FontFamily = "verdana"
                    ' This is the only default colour that carries a '#' prefix.
                    FontColor = "#678197"
                    MenuFontSize = CStr(12)
                    MenuFontFamily = "verdana"
                    MenuFontColor = "003399"
                    MenuFontHoverColor = "FFFFCC"
                    MenuHoverBackgroundColor = "FFFFCC"
                    MenuTextAlign = "Left"
                    ' The letter spacing is stored with its unit, as "0.1pt", so consumers use it
                    ' as text, not as a number.
                    MenuTextLetterSpacing = "0.1pt"
                    MenuBorderColor = "CDCDCD"
                    MenuBackgroundColor = "white"
                    MenuSelectedFontColor = "white"
                    MenuSelectedBackgroundColor = "6C6C6C"

                End If

            End If

        Catch ex As Exception
            ' The page gets the message alone; the exception text goes to the trace, as in
            ' HeaderMenu.
            TheError = "The tblTheme does not exist, or has not been set up corectly."
            ' Trace.TraceError sends the message and the full exception text, including the stack,
            ' to whatever trace listeners the application has configured.
            System.Diagnostics.Trace.TraceError(TheError & "<BR><BR>" & ex.ToString)
            ' This writes the fixed message into the current response body, wherever the page is
            ' in its output.
            HttpContext.Current.Response.Write(TheError)
            ' Response.End stops the current response once the message is written. The Finally
            ' block below still runs and closes the reader.
            HttpContext.Current.Response.End()
        Finally
            ' The reader is Nothing only if the failure happened before the first ExecuteReader.
            ' Otherwise it is closed here, whichever branch was taken.
            If TheReader IsNot Nothing Then TheReader.Close()

        End Try

        ' The connection is closed outside the Try, so it is reached only when no exception
        ' escaped to the Catch path.
        TheConnection_SQL.Close()

        ' The method returns True whichever of the three sources supplied the values.
        Return True

    End Function

    ''' <summary>
    ''' Every property below works the same way: the getter reads Session under the matching key
    ''' field and returns String.Empty if nothing is stored, and the setter stores the string as
    ''' given. Each one needs HttpContext.Current and its Session to exist, so they work only during
    ''' a request with session state enabled.
    ''' </summary>
    Public Shared Property ThemeId() As String
        Get
            ' A key that was never set, or that was set to Nothing, returns String.Empty, so
            ' callers never receive Nothing from this property.
            If HttpContext.Current.Session(_ThemeId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_ThemeId).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' The value is kept per session, so two users of the same company each get their own
            ' copy, filled when AssignVariables runs in their session.
            HttpContext.Current.Session(_ThemeId) = value
        End Set
    End Property
    ''' <summary>
    ''' PageTitle follows the same pattern. In the default branch its value comes from the company
    ''' name instead of tblTheme.
    ''' </summary>
    Public Shared Property PageTitle() As String
        Get
            If HttpContext.Current.Session(_PageTitle) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PageTitle).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_PageTitle) = value
        End Set
    End Property
    ''' <summary>
    ''' Width and height are kept as text, for example "1000" and "800" from the defaults. Code that
    ''' needs numbers must parse them and handle String.Empty.
    ''' </summary>
    Public Shared Property PageWidth() As String
        Get
            If HttpContext.Current.Session(_PageWidth) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PageWidth).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_PageWidth) = value
        End Set
    End Property
    Public Shared Property PageHeight() As String
        Get
            If HttpContext.Current.Session(_PageHeight) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PageHeight).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_PageHeight) = value
        End Set
    End Property

    ''' <summary>
    ''' Colour properties return exactly the text stored in the session, from a tblTheme column or
    ''' from the defaults, with no added '#' or other normalisation.
    ''' </summary>
    Public Shared Property PageBarColor() As String
        Get
            If HttpContext.Current.Session(_PageBarColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PageBarColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_PageBarColor) = value
        End Set
    End Property

    Public Shared Property HelpTextColor() As String
        Get
            If HttpContext.Current.Session(_HelpTextColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_HelpTextColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_HelpTextColor) = value
        End Set
    End Property
    ''' <summary>
    ''' InnerTableWidth is also kept as text, "720" in the defaults, and is read and written
    ''' independently of PageWidth; nothing here keeps the two consistent.
    ''' </summary>
    Public Shared Property InnerTableWidth() As String
        Get
            If HttpContext.Current.Session(_InnerTableWidth) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_InnerTableWidth).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_InnerTableWidth) = value
        End Set
    End Property
    Public Shared Property PageBgColor() As String
        Get
            If HttpContext.Current.Session(_PageBgColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PageBgColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_PageBgColor) = value
        End Set
    End Property
    Public Shared Property MenuBgColor() As String
        Get
            If HttpContext.Current.Session(_MenuBgColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuBgColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuBgColor) = value
        End Set
    End Property
    Public Shared Property TableBgColor() As String
        Get
            If HttpContext.Current.Session(_TableBgColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TableBgColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TableBgColor) = value
        End Set
    End Property
    Public Shared Property TableLineInverseColor() As String
        Get
            If HttpContext.Current.Session(_TableLineInverseColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TableLineInverseColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TableLineInverseColor) = value
        End Set
    End Property
    Public Shared Property TableTitleBgColor() As String
        Get
            If HttpContext.Current.Session(_TableTitleBgColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TableTitleBgColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TableTitleBgColor) = value
        End Set
    End Property
    Public Shared Property TableTitleTextColor() As String
        Get
            If HttpContext.Current.Session(_TableTitleTextColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TableTitleTextColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TableTitleTextColor) = value
        End Set
    End Property
    Public Shared Property CourseTitleLinkColor() As String
        Get
            If HttpContext.Current.Session(_CourseTitleLinkColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_CourseTitleLinkColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_CourseTitleLinkColor) = value
        End Set
    End Property
    Public Shared Property CourseTitleLinkHoverColor() As String
        Get
            If HttpContext.Current.Session(_CourseTitleLinkHoverColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_CourseTitleLinkHoverColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_CourseTitleLinkHoverColor) = value
        End Set
    End Property

    ''' <summary>
    ''' FontSize holds only the number as text, for example "11", with no unit attached.
    ''' </summary>
    Public Shared Property FontSize() As String
        Get
            If HttpContext.Current.Session(_FontSize) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FontSize).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FontSize) = value
        End Set
    End Property
    Public Shared Property FontFamily() As String
        Get
            If HttpContext.Current.Session(_FontFamily) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FontFamily).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FontFamily) = value
        End Set
    End Property
    Public Shared Property FontColor() As String
        Get
            If HttpContext.Current.Session(_FontColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FontColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FontColor) = value
        End Set
    End Property
    Public Shared Property MenuFontSize() As String
        Get
            If HttpContext.Current.Session(_MenuFontSize) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuFontSize).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuFontSize) = value
        End Set
    End Property
    Public Shared Property MenuFontFamily() As String
        Get
            If HttpContext.Current.Session(_MenuFontFamily) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuFontFamily).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuFontFamily) = value
        End Set
    End Property
    Public Shared Property MenuFontColor() As String
        Get
            If HttpContext.Current.Session(_MenuFontColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuFontColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuFontColor) = value
        End Set
    End Property
    Public Shared Property MenuFontHoverColor() As String
        Get
            If HttpContext.Current.Session(_MenuFontHoverColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuFontHoverColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuFontHoverColor) = value
        End Set
    End Property
    Public Shared Property MenuHoverBackgroundColor() As String
        Get
            If HttpContext.Current.Session(_MenuHoverBackgroundColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuHoverBackgroundColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuHoverBackgroundColor) = value
        End Set
    End Property
    ''' <summary>
    ''' MenuTextAlign holds the alignment word as stored, "Left" in the defaults, with its case
    ''' preserved.
    ''' </summary>
    Public Shared Property MenuTextAlign() As String
        Get
            If HttpContext.Current.Session(_MenuTextAlign) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuTextAlign).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuTextAlign) = value
        End Set
    End Property
    ''' <summary>
    ''' MenuTextLetterSpacing keeps the unit inside the value, for example "0.1pt", unlike the font
    ''' sizes.
    ''' </summary>
    Public Shared Property MenuTextLetterSpacing() As String
        Get
            If HttpContext.Current.Session(_MenuTextLetterSpacing) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuTextLetterSpacing).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuTextLetterSpacing) = value
        End Set
    End Property
    Public Shared Property MenuBorderColor() As String
        Get
            If HttpContext.Current.Session(_MenuBorderColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuBorderColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuBorderColor) = value
        End Set
    End Property
    Public Shared Property MenuBackgroundColor() As String
        Get
            If HttpContext.Current.Session(_MenuBackgroundColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuBackgroundColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuBackgroundColor) = value
        End Set
    End Property
    Public Shared Property MenuSelectedFontColor() As String
        Get
            If HttpContext.Current.Session(_MenuSelectedFontColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuSelectedFontColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuSelectedFontColor) = value
        End Set
    End Property
    ''' <summary>
    ''' MenuSelectedBackgroundColor is the last of the keys filled by every branch of
    ''' AssignVariables.
    ''' </summary>
    Public Shared Property MenuSelectedBackgroundColor() As String
        Get
            If HttpContext.Current.Session(_MenuSelectedBackgroundColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuSelectedBackgroundColor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' Setting this outside AssignVariables changes the value only for the current session,
            ' and the next call to AssignVariables overwrites it, unless that call takes a
            ' database branch whose column for it is null.
            HttpContext.Current.Session(_MenuSelectedBackgroundColor) = value
        End Set
    End Property

End Class
