' Loads per-company display settings for the current web session and exposes them as shared
' properties backed by session state. AssignVariables runs up to three SQL queries against the
' AdminDBConnectionString database. The first reads company location settings, the second reads
' the theme matching the login type, and the third, run only when the second finds nothing, reads
' the company's 'all' theme. Each value read passes through a property setter into Session, so
' pages read the properties later in the same session. Getters return an empty string until a
' value has been stored, so AssignVariables must run before pages depend on these values.
Imports System.Web
Imports System.Configuration
Imports Telerik.Web.UI
Imports System.Data
Imports System.Data.SqlClient

Public Class SessionCompanyTheme

#Region "Private Members"

    ''' <summary>
    ''' Each shared field holds only the Session key under which its property stores a value, not
    ''' the value itself; each key string matches its field name without the underscore.
    ''' </summary>
    Private Shared _TitleText As String = "TitleText"
    Private Shared _TitleTextURL As String = "TitleTextURL"
    Private Shared _TitleHasImage As String = "TitleHasImage"
    Private Shared _TitleImageURL As String = "TitleImageURL"
    Private Shared _PageWidth As String = "PageWidth"
    Private Shared _TitleImageBackColor As String = "TitleImageBackColor"
    Private Shared _TitleImageFontColor As String = "TitleImageFontColor"
    Private Shared _MenuBgColor As String = "MenuBgColor"
    Private Shared _FAQText As String = "FAQText"
    Private Shared _FAQTextURL As String = "FAQTextURL"
    Private Shared _FAQFontColor As String = "FAQFontColor"

    Private Shared _AppearPageBarColor As String = "AppearPageBarColor"
    Private Shared _AppearHelpTextColor As String = "AppearHelpTextColor"
    Private Shared _AppearPageBgColor As String = "AppearPageBgColor"
    Private Shared _AppearTableBgColor As String = "AppearTableBgColor"
    Private Shared _AppearTableLineInverseColor As String = "AppearTableLineInverseColor"

#End Region

    ''' <summary>
    ''' Fills the session properties for one company and login type and always returns True when it
    ''' finishes; a database or configuration error surfaces as an exception instead. Null columns
    ''' are skipped, so the property keeps whatever the session already held, which may be a value
    ''' from an earlier call.
    ''' </summary>
    Public Shared Function AssignVariables(sCompanyId As String, sLoginType As String) As Boolean
        Dim bFoundDepartment As Boolean = False
        Dim drCurRS As SqlDataReader
        Dim sCurSQL, sTheme As String
        ' SELECT * is read back by column name below, so the table must contain every column
        ' referenced, or the reader's name indexer throws.
        sCurSQL = "SELECT * "
        sCurSQL &= "From tblCompanyLocation "
        sCurSQL &= "Where CompanyId = @CompanyId"
        ' Each query opens its own connection from the configured connection string; Using
        ' disposes it even if reading throws, so the explicit Close calls matter only on the
        ' normal path.
        Using cnCurrent As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
            Using cmdCurrent As SqlCommand = cnCurrent.CreateCommand
                cmdCurrent.CommandType = CommandType.Text

                cmdCurrent.CommandText = sCurSQL
                cmdCurrent.Parameters.AddWithValue("CompanyId", sCompanyId)
                cnCurrent.Open()
                drCurRS = cmdCurrent.ExecuteReader()
                ' Only the first matching row is used; if a company has several location rows, the
                ' query sets no order, so which one wins is not fixed.
                If drCurRS.Read Then
                    If IsDBNull(drCurRS("TitleTextURL")) = False Then
                        TitleTextURL = drCurRS("TitleTextURL")
                    End If
                    If IsDBNull(drCurRS("TitleHasImage")) = False Then
                        TitleHasImage = drCurRS("TitleHasImage")
                    End If
                    If IsDBNull(drCurRS("TitleImageURL")) = False Then
                        TitleImageURL = drCurRS("TitleImageURL")
                    End If
                    If IsDBNull(drCurRS("TitleImageBackColor")) = False Then
                        TitleImageBackColor = drCurRS("TitleImageBackColor")
                    End If
                    If IsDBNull(drCurRS("TitleImageFontColor")) = False Then
                        TitleImageFontColor = drCurRS("TitleImageFontColor")
                    End If
                    If IsDBNull(drCurRS("MenuBgColor")) = False Then
                        MenuBgColor = drCurRS("MenuBgColor")
                    End If
                    If IsDBNull(drCurRS("FAQText")) = False Then
                        FAQText = drCurRS("FAQText")
                    End If
                    If IsDBNull(drCurRS("FAQTextURL")) = False Then
                        FAQTextURL = drCurRS("FAQTextURL")
                    End If
                    If IsDBNull(drCurRS("FAQFontColor")) = False Then
                        FAQFontColor = drCurRS("FAQFontColor")
                    End If
                End If
                drCurRS.Close()
                cnCurrent.Close()
            End Using
        End Using

        ' Maps the login type to the ThemeAssign value: 'Dept' in any case becomes 'Department',
        ' 'admin' in any case becomes 'Administrator', and anything else passes unchanged with its
        ' original case. Example: 'DEPT' gives 'Department', while 'Staff' stays 'Staff'.
        If LCase(sLoginType) = LCase("Dept") Then
            sTheme = "Department"
        ElseIf LCase(sLoginType) = "admin" Then
            sTheme = "Administrator"
        Else
            sTheme = sLoginType
        End If
        sCurSQL = "SELECT * "
        sCurSQL &= "From tblTheme "
        sCurSQL &= "Where ThemeAssign = @RealName and CompanyId= @CompanyId"
        Using cnCurrent As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
            Using cmdCurrent As SqlCommand = cnCurrent.CreateCommand
                cmdCurrent.CommandType = CommandType.Text

                cmdCurrent.CommandText = sCurSQL
                ' The RealName parameter carries the mapped theme name, not the raw login type.
                cmdCurrent.Parameters.AddWithValue("RealName", sTheme)
                cmdCurrent.Parameters.AddWithValue("CompanyId", sCompanyId)
                cnCurrent.Open()
                drCurRS = cmdCurrent.ExecuteReader()
                ' A matching theme row sets bFoundDepartment, which decides below whether the
                ' company-wide 'all' theme is loaded as a fallback.
                If drCurRS.Read Then
                    bFoundDepartment = True
                    If IsDBNull(drCurRS("TableLineInverseColor")) = False Then
                        AppearTableLineInverseColor = drCurRS("TableLineInverseColor")
                    End If
                    ' The '#' check reads the session value, not the column, so it also runs when
                    ' the column was null. Example: 'F4F3EE' becomes '#F4F3EE', while '#F4F3EE' is
                    ' left as it is.
                    If Left(AppearTableLineInverseColor, 1) <> "#" Then
                        AppearTableLineInverseColor = "#" & AppearTableLineInverseColor
                    End If
                    If IsDBNull(drCurRS("PageWidth")) = False Then
                        PageWidth = drCurRS("PageWidth")
                    End If
                Else
                    bFoundDepartment = False
                End If
                drCurRS.Close()
                cnCurrent.Close()
            End Using
        End Using
        ' Fallback path, which runs only when no theme row matched the mapped login type for this
        ' company.
        If bFoundDepartment = False Then
            sCurSQL = "SELECT * "
            sCurSQL &= "From tblTheme "
            ' The literal 'all' is part of the SQL text; only CompanyId is passed as a parameter
            ' here.
            sCurSQL &= "Where ThemeAssign = 'all' and CompanyId= @CompanyId"
            Using cnCurrent As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
                Using cmdCurrent As SqlCommand = cnCurrent.CreateCommand
                    cmdCurrent.CommandType = CommandType.Text

                    cmdCurrent.CommandText = sCurSQL
                    cmdCurrent.Parameters.AddWithValue("CompanyId", sCompanyId)
                    cnCurrent.Open()
                    drCurRS = cmdCurrent.ExecuteReader()
                    If drCurRS.Read Then
                        If IsDBNull(drCurRS("TableLineInverseColor")) = False Then
                            AppearTableLineInverseColor = drCurRS("TableLineInverseColor")
                        End If
                        If Left(AppearTableLineInverseColor, 1) <> "#" Then
                            AppearTableLineInverseColor = "#" & AppearTableLineInverseColor
                        End If

                        If IsDBNull(drCurRS("PageWidth")) = False Then
                            PageWidth = drCurRS("PageWidth")
                        End If
                        ' PageTitle feeds TitleText only on this fallback path; a theme found by
                        ' login type leaves TitleText as the session already had it.
                        If IsDBNull(drCurRS("PageTitle")) = False Then
                            TitleText = drCurRS("PageTitle")
                        End If
                    Else
                        ' With neither a login-type theme nor an 'all' theme, fixed defaults are
                        ' stored; the integer 900 is stored as the string "900" because PageWidth
                        ' is a String property.
                        AppearTableLineInverseColor = "#F4F3EE"
                        PageWidth = 900
                    End If
                    drCurRS.Close()
                    cnCurrent.Close()
                End Using
            End Using
        End If


        Return True
    End Function

    ''' <summary>
    ''' Every property follows one pattern: the getter returns String.Empty when the session key is
    ''' absent and otherwise the stored object's ToString, and the setter writes the value into
    ''' Session under the matching key. Each needs a current HTTP request with session state
    ''' available.
    ''' </summary>
    Public Shared Property TitleText() As String
        Get
            If HttpContext.Current.Session(_TitleText) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TitleText).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TitleText) = value
        End Set
    End Property

    Public Shared Property TitleTextURL() As String
        Get
            If HttpContext.Current.Session(_TitleTextURL) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TitleTextURL).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TitleTextURL) = value
        End Set
    End Property

    ''' <summary>
    ''' Whatever type the TitleHasImage column held, it reads back here as text produced by
    ''' ToString, so callers compare strings rather than booleans.
    ''' </summary>
    Public Shared Property TitleHasImage() As String
        Get
            If HttpContext.Current.Session(_TitleHasImage) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TitleHasImage).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TitleHasImage) = value
        End Set
    End Property


    Public Shared Property TitleImageURL() As String
        Get
            If HttpContext.Current.Session(_TitleImageURL) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TitleImageURL).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TitleImageURL) = value
        End Set
    End Property

    ''' <summary>
    ''' PageWidth is kept as text, so callers needing a number must convert it; it reads as
    ''' String.Empty before AssignVariables has run.
    ''' </summary>
    Public Shared Property PageWidth() As String
        Get
            If HttpContext.Current.Session(_PageWidth) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PageWidth).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_PageWidth) = value
        End Set
    End Property

    Public Shared Property TitleImageBackColor() As String
        Get
            If HttpContext.Current.Session(_TitleImageBackColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TitleImageBackColor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TitleImageBackColor) = value
        End Set
    End Property

    ''' <summary>
    ''' After AssignVariables completes, this value always starts with '#', since each of its three
    ''' paths either prefixes the value or stores the default.
    ''' </summary>
    Public Shared Property AppearTableLineInverseColor() As String
        Get
            If HttpContext.Current.Session(_AppearTableLineInverseColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_AppearTableLineInverseColor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_AppearTableLineInverseColor) = value
        End Set
    End Property


    Public Shared Property TitleImageFontColor() As String
        Get
            If HttpContext.Current.Session(_TitleImageFontColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TitleImageFontColor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_TitleImageFontColor) = value
        End Set
    End Property

    ''' <summary>
    ''' FAQTextURL, like FAQText and FAQFontColor, is set only from the company location row and
    ''' never from a theme row.
    ''' </summary>
    Public Shared Property FAQTextURL() As String
        Get
            If HttpContext.Current.Session(_FAQTextURL) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FAQTextURL).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FAQTextURL) = value
        End Set
    End Property

    Public Shared Property FAQFontColor() As String
        Get
            If HttpContext.Current.Session(_FAQFontColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FAQFontColor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FAQFontColor) = value
        End Set
    End Property


    ''' <summary>
    ''' MenuBgColor is stored exactly as read, with no '#' added, unlike
    ''' AppearTableLineInverseColor.
    ''' </summary>
    Public Shared Property MenuBgColor() As String
        Get
            If HttpContext.Current.Session(_MenuBgColor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_MenuBgColor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_MenuBgColor) = value
        End Set
    End Property

    ''' <summary>
    ''' An empty FAQText can mean either that AssignVariables has not run, or that the location row
    ''' had a null FAQText and nothing was stored earlier in the session.
    ''' </summary>
    Public Shared Property FAQText() As String
        Get
            If HttpContext.Current.Session(_FAQText) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FAQText).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FAQText) = value
        End Set
    End Property

End Class
