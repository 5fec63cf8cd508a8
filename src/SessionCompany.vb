' Loads a company's settings from the admin database into ASP.NET session state and exposes each
' setting as a shared string property keyed by a constant. The two loader methods each run a fixed
' series of independent queries, one connection per query, and copy columns from the first row
' returned into the properties; a query with no row leaves its properties holding whatever the
' session already had. The properties read and write HttpContext.Current.Session directly and
' return an empty string for a missing key, so callers may read them before any loader has run.
' Every call, loaders included, needs a current HTTP request with session state available.
Imports System.Web
Imports System.Configuration
Imports System.Data
Imports System.Data.SqlClient

Public Class SessionCompany
    ''' <summary>
    ''' Session key names for the properties below; the constant's string is the actual key, so
    ''' renaming one makes values already stored under the old key in live sessions unreachable.
    ''' </summary>
    Const _LoginName = "LoginName"
    Const _LoginType = "LoginType"
    Const _StudentId = "StudentId"
    Const _CompanyName = "CompanyName"
    Const _CompanyID = "CompanyID"
    Const _CompanyURL = "CompanyURL"
    Const _UserId = "UserId"
    Const _StudentIdPrimary = "StudentIdPrimary"
    Const _DefaultSendingAddress = "DefaultSendingAddress"
    Const _DepartmentId = "DepartmentId"
    Const _SectionId = "SectionId"
    Const _GroupId = "GroupId"
    Const _LocationId = "LocationId"

    ''' <summary>
    ''' Keys for values the loaders copy from company, location and password-recovery rows.
    ''' </summary>
    Const _AdminFirstName = "AdminFirstName"
    Const _AdminLastName = "AdminLastName"
    Const _Master_Login = "Master_Login"
    Const _Master_Password = "Master_Password"
    Const _PersonLoggedIn = "PersonLoggedIn"
    Const _FolderName = "FolderName"
    Const _HostingType = "HostingType"
    Const _SMTPLocation = "SMTPLocation"
    Const _eMailAddress = "eMailAddress"
    Const _RecoverySubject = "RecoverySubject"
    Const _RecoveryBody = "RecoveryBody"

    ''' <summary>
    ''' Keys for the organisation-level settings; V1 reads most of them from the company location
    ''' row and V2 from the organisation setup table.
    ''' </summary>
    Const _NumberOfLevels = "NumberOfLevels"
    Const _DepartmentLabel = "DepartmentLabel"
    Const _SectionLabel = "SectionLabel"
    Const _GroupLabel = "GroupLabel"
    Const _LocationLabel = "LocationLabel"
    Const _UnitLabel = "UnitLabel"
    Const _TeamLabel = "TeamLabel"

    ''' <summary>
    ''' Keys for the two hierarchy switches, which only AssignVariablesV2 fills.
    ''' </summary>
    Const _UseOrganizationHierarchy = "UseOrganizationHierarchy"
    Const _UseParentChild = "UseParentChild"

    ''' <summary>
    ''' Key for RoleId, which neither loader writes.
    ''' </summary>
    Const _RoleId = "RoleId"

    ''' <summary>
    ''' Fills the session from three company-filtered queries (company, company location, password
    ''' recovery), then stores the four organisation ids passed in. It returns True whenever it
    ''' reaches the end; any database or conversion error comes out as an exception instead.
    ''' </summary>
    Public Shared Function AssignVariablesV1(ByVal nCompanyId As Short, ByVal sUserId As String, ByVal sLoginType As String, ByVal DepartmentId As Short, ByVal SectionId As Short, ByVal GroupId As Short, ByVal LocationId As Short) As Boolean
        ' Turns off any active VB error handler, so exceptions from the queries propagate straight
        ' to the caller and the remaining steps are skipped.
        On Error GoTo 0

        Dim bSetupComplete As Boolean
        Dim oReader As SqlDataReader
        ' The company id is sent as a parameter, not concatenated into the SQL text.
        Dim sSQL = "SELECT * From tblCompany Where CompanyId = @CompanyId"

        ' Each query gets its own connection built from the AdminDBConnectionString entry; the
        ' Using blocks dispose the command and connection even when a read throws.
        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                ' AddWithValue takes the parameter type from the Short argument.
                oCMD.Parameters.AddWithValue("CompanyId", nCompanyId)
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                ' Only the first row is read; with no matching company, none of these properties
                ' change and earlier session values survive.
                If oReader.Read Then

                    ' Columns are converted to String by VB's implicit conversion; a NULL in any
                    ' unguarded column here throws InvalidCastException and stops the method
                    ' before the later queries run.
                    SessionCompany.CompanyName = oReader("CompanyName")
                    ' The stored id is the column value as text, e.g. a CompanyId of 12 reads back
                    ' from CompanyID as "12".
                    SessionCompany.CompanyID = oReader("CompanyId")
                    ' LoginType comes from the argument but is set only when the company row
                    ' exists.
                    SessionCompany.LoginType = sLoginType
                    SessionCompany.Master_Login = oReader("MasterLoginName")
                    SessionCompany.Master_Password = oReader("MasterLoginPassword")
                    SessionCompany.FolderName = oReader("FolderName")
                    SessionCompany.HostingType = oReader("HostingType")
                    SessionCompany.SMTPLocation = oReader("SMTPLocation")

                End If

                ' The reader is closed before the connection so the connection is not closed with
                ' a reader still open on it; End Using would dispose both anyway.
                oReader.Close()
                oConnection.Close()
            End Using
        End Using


        ' Second query, same parameter, for the location row carrying the URL, administrator names
        ' and level labels.
        sSQL = "SELECT * From tblCompanyLocation Where CompanyId = @CompanyId"

        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                oCMD.Parameters.AddWithValue("CompanyId", nCompanyId)
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                If oReader.Read Then
                    SessionCompany.CompanyURL = oReader("CompanyURL")

                    SessionCompany.AdminFirstName = oReader("AdminFirstName")
                    SessionCompany.AdminLastName = oReader("AdminLastName")
                    ' NumberofLevels is the one nullable column guarded here; when it is NULL the
                    ' session keeps its previous value instead of failing.
                    If IsDBNull(oReader("NumberofLevels")) = False Then
                        SessionCompany.NumberOfLevels = oReader("NumberofLevels")
                    End If
                    ' These labels are unguarded, so NULLs in them raise the conversion error
                    ' described above.
                    SessionCompany.DepartmentLabel = oReader("DepartmentLabel")
                    SessionCompany.SectionLabel = oReader("SectionLabel")
                    SessionCompany.GroupLabel = oReader("GroupLabel")
                    SessionCompany.LocationLabel = oReader("LocationLabel")
                End If

                oReader.Close()
                oConnection.Close()
            End Using
        End Using

        'For Password Recovery
        sSQL = "SELECT * From tblPasswordRecovery Where CompanyId = @CompanyId"

        ' Third query supplies the password-recovery sender, subject and body; with no row those
        ' properties stay as they were.
        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                oCMD.Parameters.AddWithValue("CompanyId", nCompanyId)
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                If oReader.Read Then
                    SessionCompany.eMailAddress = oReader("eMailAddress")
                    SessionCompany.RecoverySubject = oReader("RecoverySubject")
                    SessionCompany.RecoveryBody = oReader("RecoveryBody")
                End If

                oReader.Close()
                oConnection.Close()
            End Using
        End Using

        ' The ids are stored even if none of the queries found a row; Short values become text, so
        ' 0 is stored as "0", not as an empty string.
        SessionCompany.DepartmentId = DepartmentId
        SessionCompany.SectionId = SectionId
        SessionCompany.GroupId = GroupId
        SessionCompany.LocationId = LocationId

        bSetupComplete = True
        Return True
    End Function

    ''' <summary>
    ''' Like AssignVariablesV1 but takes the company id as a string, also sets
    ''' DefaultSendingAddress, and reads the level labels and hierarchy switches from
    ''' tblSetupOrganization instead of the location row. It does not touch the department, section,
    ''' group or location ids.
    ''' </summary>
    Public Shared Function AssignVariablesV2(ByVal sCompanyId As String, ByVal sLoginType As String) As Boolean
        ' Disables any active VB error handler so failures propagate to the caller.
        On Error GoTo 0

        Dim oReader As SqlDataReader
        Dim sSQL As String
        ' Starts empty, so it stays empty when no company row is found.
        Dim sDefaultSender As String = String.Empty

        sSQL = "SELECT * From tblCompany Where CompanyId = @CompanyId"

        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                ' The parameter is typed from the String argument, so matching against CompanyId
                ' relies on the server converting the value.
                oCMD.Parameters.AddWithValue("CompanyId", sCompanyId)
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                If oReader.Read Then

                    SessionCompany.CompanyName = oReader("CompanyName")
                    SessionCompany.CompanyID = oReader("CompanyId")
                    SessionCompany.LoginType = sLoginType
                    SessionCompany.Master_Login = oReader("MasterLoginName")
                    SessionCompany.Master_Password = oReader("MasterLoginPassword")
                    SessionCompany.FolderName = oReader("FolderName")
                    SessionCompany.HostingType = oReader("HostingType")
                    SessionCompany.SMTPLocation = oReader("SMTPLocation")

                    ' The three-argument If evaluates only the chosen branch: a NULL column gives
                    ' the fixed fallback address, otherwise the column value converted to text.
                    sDefaultSender = If(IsDBNull(oReader("DefaultSendingAddress")) = False, oReader("DefaultSendingAddress"), "noreply@mailer.example")

                    ' An empty column value also gets the fallback. For example, NULL and '' both
                    ' give the fallback address, while a stored address is kept as is.
                    If sDefaultSender = String.Empty Then
                        SessionCompany.DefaultSendingAddress = "noreply@mailer.example"
                    Else
                        SessionCompany.DefaultSendingAddress = sDefaultSender
                    End If

                End If

                oReader.Close()
                oConnection.Close()
            End Using
        End Using


        ' Here the location row supplies only the URL and administrator names; the labels come
        ' from the next query.
        sSQL = "SELECT * From tblCompanyLocation Where CompanyId = @CompanyId"

        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                oCMD.Parameters.AddWithValue("CompanyId", sCompanyId)
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                If oReader.Read Then
                    SessionCompany.CompanyURL = oReader("CompanyURL")
                    SessionCompany.AdminFirstName = oReader("AdminFirstName")
                    SessionCompany.AdminLastName = oReader("AdminLastName")
                End If

                oReader.Close()
                oConnection.Close()
            End Using
        End Using

        ' The query has no parameter and no filter, so the first row returned supplies the
        ' hierarchy settings whatever the company id.
        sSQL = "SELECT * From tblSetupOrganization"

        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                If oReader.Read Then
                    ' Every column in this block is guarded, so a NULL keeps the existing session
                    ' value. SqlDataReader lookup by name falls back to a case-insensitive match,
                    ' which is why "NumberOflevels" still resolves.
                    If IsDBNull(oReader("NumberOflevels")) = False Then
                        SessionCompany.NumberOfLevels = oReader("NumberOflevels")
                    End If
                    If IsDBNull(oReader("DepartmentLabel")) = False Then
                        SessionCompany.DepartmentLabel = oReader("DepartmentLabel")
                    End If
                    If IsDBNull(oReader("SectionLabel")) = False Then
                        SessionCompany.SectionLabel = oReader("SectionLabel")
                    End If
                    If IsDBNull(oReader("GroupLabel")) = False Then
                        SessionCompany.GroupLabel = oReader("GroupLabel")
                    End If
                    If IsDBNull(oReader("LocationLabel")) = False Then
                        SessionCompany.LocationLabel = oReader("LocationLabel")
                    End If
                    If IsDBNull(oReader("UnitLabel")) = False Then
                        SessionCompany.UnitLabel = oReader("UnitLabel")
                    End If
                    If IsDBNull(oReader("TeamLabel")) = False Then
                        SessionCompany.TeamLabel = oReader("TeamLabel")
                    End If
                    ' Both switches are stored as text; if the column is a bit, VB's conversion
                    ' stores "True" or "False".
                    If IsDBNull(oReader("UseOrganizationHierarchy")) = False Then
                        SessionCompany.UseOrganizationHierarchy = oReader("UseOrganizationHierarchy")
                    End If
                    If IsDBNull(oReader("UseParentChild")) = False Then
                        SessionCompany.UseParentChild = oReader("UseParentChild")
                    End If
                End If

                oReader.Close()
                oConnection.Close()
            End Using
        End Using


        'For Password Recovery
        sSQL = "SELECT * From tblPasswordRecovery Where CompanyId = @CompanyId"

        ' Password-recovery settings load the same way as in AssignVariablesV1; unguarded NULLs
        ' there throw.
        Using oConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString())

            Using oCMD As SqlCommand = oConnection.CreateCommand
                oCMD.CommandType = CommandType.Text
                oCMD.CommandText = sSQL
                oCMD.Parameters.AddWithValue("CompanyId", sCompanyId)
                oConnection.Open()
                oReader = oCMD.ExecuteReader()

                If oReader.Read Then
                    SessionCompany.eMailAddress = oReader("eMailAddress")
                    SessionCompany.RecoverySubject = oReader("RecoverySubject")
                    SessionCompany.RecoveryBody = oReader("RecoveryBody")
                End If

                oReader.Close()
                oConnection.Close()
            End Using
        End Using

        ' Always True on completion; callers detect failure only through exceptions.
        Return True
    End Function

    ''' <summary>
    ''' All the properties below follow this pattern. The getter returns String.Empty when the key
    ''' is absent and otherwise the stored object's ToString. The setter stores the value unchanged,
    ''' so assigning Nothing makes the getter return an empty string again. With no
    ''' HttpContext.Current or no session, both accessors throw NullReferenceException.
    ''' </summary>
    Public Shared Property LoginType() As String
        Get
            If HttpContext.Current.Session(_LoginType) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_LoginType).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_LoginType) = Value
        End Set
    End Property

    ''' <summary>
    ''' Neither loader writes this key, so it reads as empty until a caller assigns it.
    ''' </summary>
    Public Shared Property StudentId() As String
        Get
            If HttpContext.Current.Session(_StudentId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentId).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_StudentId) = Value
        End Set
    End Property

    Public Shared Property CompanyName() As String
        Get
            If HttpContext.Current.Session(_CompanyName) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_CompanyName).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_CompanyName) = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the id as text, e.g. "12"; numeric comparisons need an explicit conversion.
    ''' </summary>
    Public Shared Property CompanyID() As String
        Get
            If HttpContext.Current.Session(_CompanyID) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_CompanyID).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_CompanyID) = Value
        End Set
    End Property

    Public Shared Property CompanyURL() As String
        Get
            If HttpContext.Current.Session(_CompanyURL) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_CompanyURL).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_CompanyURL) = Value
        End Set
    End Property

    ''' <summary>
    ''' Only AssignVariablesV2 sets this, and always to a non-empty value once a company row is
    ''' found.
    ''' </summary>
    Public Shared Property DefaultSendingAddress() As String
        Get
            If HttpContext.Current.Session(_DefaultSendingAddress) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_DefaultSendingAddress).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_DefaultSendingAddress) = Value
        End Set
    End Property

    ''' <summary>
    ''' Not written by either loader; empty until assigned by a caller.
    ''' </summary>
    Public Shared Property StudentIdPrimary() As String
        Get
            If HttpContext.Current.Session(_StudentIdPrimary) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentIdPrimary).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_StudentIdPrimary) = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only by AssignVariablesV1, from its Short argument, so after V2 alone it keeps any
    ''' earlier value or reads as empty.
    ''' </summary>
    Public Shared Property DepartmentId() As String
        Get
            If HttpContext.Current.Session(_DepartmentId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_DepartmentId).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_DepartmentId) = Value
        End Set
    End Property

    Public Shared Property SectionId() As String
        Get
            If HttpContext.Current.Session(_SectionId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_SectionId).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_SectionId) = Value
        End Set
    End Property

    Public Shared Property GroupId() As String
        Get
            If HttpContext.Current.Session(_GroupId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_GroupId).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_GroupId) = Value
        End Set
    End Property

    Public Shared Property LocationId() As String
        Get
            If HttpContext.Current.Session(_LocationId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_LocationId).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_LocationId) = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the company location row by both loaders.
    ''' </summary>
    Public Shared Property AdminFirstName() As String
        Get
            If HttpContext.Current.Session(_AdminFirstName) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_AdminFirstName).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_AdminFirstName) = Value
        End Set
    End Property

    Public Shared Property AdminLastName() As String
        Get
            If HttpContext.Current.Session(_AdminLastName) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_AdminLastName).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_AdminLastName) = Value
        End Set
    End Property

    Public Shared Property Master_Login() As String
        Get
            If HttpContext.Current.Session(_Master_Login) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_Master_Login).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_Master_Login) = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the MasterLoginPassword column by both loaders, held in session like every other
    ''' value here.
    ''' </summary>
    Public Shared Property Master_Password() As String
        Get
            If HttpContext.Current.Session(_Master_Password) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_Master_Password).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_Master_Password) = Value
        End Set
    End Property

    ''' <summary>
    ''' Neither loader sets this key.
    ''' </summary>
    Public Shared Property PersonLoggedIn() As String
        Get
            If HttpContext.Current.Session(_PersonLoggedIn) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_PersonLoggedIn).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_PersonLoggedIn) = Value
        End Set
    End Property

    Public Shared Property FolderName() As String
        Get
            If HttpContext.Current.Session(_FolderName) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FolderName).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_FolderName) = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the company row's HostingType column by both loaders.
    ''' </summary>
    Public Shared Property HostingType() As String
        Get
            If HttpContext.Current.Session(_HostingType) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_HostingType).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_HostingType) = Value
        End Set
    End Property

    Public Shared Property SMTPLocation() As String
        Get
            If HttpContext.Current.Session(_SMTPLocation) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_SMTPLocation).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_SMTPLocation) = Value
        End Set
    End Property

    ''' <summary>
    ''' Sender used for password recovery, from tblPasswordRecovery; unlike DefaultSendingAddress it
    ''' has no fallback.
    ''' </summary>
    Public Shared Property eMailAddress() As String
        Get
            If HttpContext.Current.Session(_eMailAddress) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_eMailAddress).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_eMailAddress) = Value
        End Set
    End Property

    Public Shared Property RecoverySubject() As String
        Get
            If HttpContext.Current.Session(_RecoverySubject) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RecoverySubject).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_RecoverySubject) = Value
        End Set
    End Property

    Public Shared Property RecoveryBody() As String
        Get
            If HttpContext.Current.Session(_RecoveryBody) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RecoveryBody).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_RecoveryBody) = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text, e.g. a column value of 3 reads back as "3"; an empty result means it was
    ''' never loaded or the column was NULL.
    ''' </summary>
    Public Shared Property NumberOfLevels() As String
        Get
            If HttpContext.Current.Session(_NumberOfLevels) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_NumberOfLevels).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_NumberOfLevels) = Value
        End Set
    End Property

    ''' <summary>
    ''' V1 takes this from the location row and V2 from the organisation setup row; the last loader
    ''' run wins.
    ''' </summary>
    Public Shared Property DepartmentLabel() As String
        Get
            If HttpContext.Current.Session(_DepartmentLabel) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_DepartmentLabel).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_DepartmentLabel) = Value
        End Set
    End Property

    Public Shared Property SectionLabel() As String
        Get
            If HttpContext.Current.Session(_SectionLabel) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_SectionLabel).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_SectionLabel) = Value
        End Set
    End Property

    Public Shared Property GroupLabel() As String
        Get
            If HttpContext.Current.Session(_GroupLabel) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_GroupLabel).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_GroupLabel) = Value
        End Set
    End Property

    Public Shared Property LocationLabel() As String
        Get
            If HttpContext.Current.Session(_LocationLabel) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_LocationLabel).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_LocationLabel) = Value
        End Set
    End Property

    ''' <summary>
    ''' Only AssignVariablesV2 loads this and TeamLabel.
    ''' </summary>
    Public Shared Property UnitLabel() As String
        Get
            If HttpContext.Current.Session(_UnitLabel) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_UnitLabel).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_UnitLabel) = Value
        End Set
    End Property

    Public Shared Property TeamLabel() As String
        Get
            If HttpContext.Current.Session(_TeamLabel) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_TeamLabel).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_TeamLabel) = Value
        End Set
    End Property

    ''' <summary>
    ''' Only AssignVariablesV2 sets this; callers should treat an empty string as "not loaded",
    ''' distinct from any stored flag text.
    ''' </summary>
    Public Shared Property UseOrganizationHierarchy() As String
        Get
            If HttpContext.Current.Session(_UseOrganizationHierarchy) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_UseOrganizationHierarchy).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_UseOrganizationHierarchy) = Value
        End Set
    End Property

    Public Shared Property UseParentChild() As String
        Get
            If HttpContext.Current.Session(_UseParentChild) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_UseParentChild).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_UseParentChild) = Value
        End Set
    End Property


    ''' <summary>
    ''' Not filled by either loader; empty until a caller stores a role.
    ''' </summary>
    Public Shared Property RoleId() As String
        Get
            If HttpContext.Current.Session(_RoleId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleId).ToString()
            End If
        End Get
        Set(Value As String)
            HttpContext.Current.Session(_RoleId) = Value
        End Set
    End Property

End Class
