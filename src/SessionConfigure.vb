' Keeps per-user feature switches for the web application in ASP.NET session state, under the key
' strings held in the shared fields. AssignVariablesV2 first turns a fixed set of switches on,
' then reads every tblSetupConfigureItems row for one company and writes each row's Status text
' into the session under that row's Name, so database rows override the defaults. The shared
' properties read and write those same session entries and fall back to False, or to an empty
' string, when an entry was never set. Because all state lives in the current request's session,
' AssignVariablesV2 must run in a session before the properties reflect the company's
' configuration there.
Imports Microsoft.VisualBasic
Imports System.Web.HttpContext
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration


''' <summary>
''' Has only shared members and holds no data itself; every value belongs to the session reached
''' through HttpContext.Current, so any member throws when called with no current request or no
''' session.
''' </summary>
Public Class SessionConfigure

#Region "Variables"

    Private Shared _TitleTextURL As String = "TitleTextURL"
    ''' <summary>
    ''' The only key whose property returns text instead of a Boolean.
    ''' </summary>
    Private Shared _StudentsPerPage As String = "StudentsPerPage"

    ''' <summary>
    ''' These keys have no As clause, so they are typed Object and become the session's String key
    ''' at each use. A database row reaches a property only when its Name matches one of these key
    ''' strings.
    ''' </summary>
    Private Shared _PracticalConfigured = "PracticalConfigured"
    Private Shared _AllowRepeatClasses = "AllowRepeatClasses"
    Private Shared _DevPlanAccess = "DevPlanAccess"
    Private Shared _ClassroomConfigured = "ClassroomConfigured"
    Private Shared _DashboardConfigured = "DashboardConfigured"
    Private Shared _CertificatesConfigured = "CertificatesConfigured"
    Private Shared _ReportsConfigured = "ReportsConfigured"
    Private Shared _CostsTrackingConfigured = "CostsTrackingConfigured"
    Private Shared _CompetenceConfigured = "CompetenceConfigured"
    Private Shared _LiveWebinarConfigured = "LiveWebinarConfigured"
    Private Shared _AgencyConfigured = "AgencyConfigured"
    Private Shared _CredentialsConfigured = "CredentialsConfigured"
    Private Shared _SupervisorConfigured = "SupervisorConfigured"
    Private Shared _LicenseConfigured = "LicenseConfigured"
    Private Shared _InstructorConfigured = "InstructorConfigured"
    Private Shared _JobTitlesConfigured = "JobTitlesConfigured"
    Private Shared _NewsConfigured = "NewsConfigured"
    Private Shared _AssetsConfigured = "AssetsConfigured"
    Private Shared _ReimbursementConfigured = "ReimbursementConfigured"
    Private Shared _LawEnforcementConfigured = "LawEnforcementConfigured"
    Private Shared _FTOConfigured = "FTOConfigured"
    Private Shared _TuitionConfigured = "TuitionConfigured"
    Private Shared _AlertConfigured = "AlertConfigured"
    Private Shared _CEUCycleConfigured = "CEUCycleConfigured"
    Private Shared _StudentCertificateConfigured = "StudentCertificateConfigured"
    Private Shared _ClassLogisticsConfigured = "ClassLogisticsConfigured"
    Private Shared _ClassPreRequisitesConfigured = "ClassPreRequisitesConfigured"
    Private Shared _StudentPasswordHide = "StudentPasswordHide"
    Private Shared _CertAllowStudentViewIssuer = "CertAllowStudentViewIssuer"
    Private Shared _CertAllowStudentPrint = "CertAllowStudentPrint"
    Private Shared _TrainingObjectivesConfigured = "TrainingObjectivesConfigured"
    Private Shared _RostersConfigured = "RostersConfigured"
    Private Shared _LodgingConfigured = "LodgingConfigured"
    Private Shared _CreateConfigured = "CreateConfigured"
    Private Shared _HistoricalImport = "HistoricalImport"

    ''' <summary>
    ''' Like the other keys, this one has no default in AssignVariablesV2, so it can only be set by
    ''' a table row or by the property setter.
    ''' </summary>
    Private Shared _HomePageDesign = "HomePageDesign"


#End Region


    ''' <summary>
    ''' Returns after resetting defaults and loading rows into the caller's session; pages read the
    ''' results through the properties. Example: with a row Name "NewsConfigured", Status "False"
    ''' for company 5, calling with 5 makes NewsConfigured read False while untouched defaults read
    ''' True. A company with no rows keeps the 26 defaults True and leaves every other property at
    ''' its fallback.
    ''' </summary>
    Public Shared Function AssignVariablesV2(ByVal nCompanyId As Short) As Boolean

        ' These 26 properties are forced True on every call, replacing whatever the session held.
        ' ReimbursementConfigured, StudentPasswordHide, both certificate options, HomePageDesign,
        ' AllowRepeatClasses and StudentsPerPage are not set here, so they keep any prior session
        ' value. Doing this before the query matters: rows written afterwards overwrite the
        ' defaults, and if the query throws the defaults are still in place.
        PracticalConfigured = True
        DevPlanAccess = True
        ClassroomConfigured = True
        DashboardConfigured = True
        CertificatesConfigured = True
        ReportsConfigured = True
        CostsTrackingConfigured = True
        CompetenceConfigured = True
        LiveWebinarConfigured = True
        AgencyConfigured = True
        CredentialsConfigured = True
        SupervisorConfigured = True
        LicenseConfigured = True
        NewsConfigured = True
        LawEnforcementConfigured = True
        FTOConfigured = True
        TuitionConfigured = True
        AlertConfigured = True
        StudentCertificateConfigured = True
        ClassLogisticsConfigured = True
        ClassPreRequisitesConfigured = True
        TrainingObjectivesConfigured = True
        RostersConfigured = True
        LodgingConfigured = True
        CreateConfigured = True
        HistoricalImport = True


        ' Only the Name and Status columns are used. The company id goes in as a parameter, so it
        ' is never spliced into the SQL text.
        Dim sSQL = "SELECT * From tblSetupConfigureItems Where CompanyId = @CompanyId"
        Using AdminConnection As New SqlConnection(ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
            Using AdminCommand = AdminConnection.CreateCommand
                With AdminCommand
                    .CommandType = CommandType.Text
                    .CommandText = sSQL
                    .Parameters.AddWithValue("CompanyId", nCompanyId)
                End With

                ' The connection opens only after the command is fully built; a connection string
                ' or server failure throws from here, after the defaults were written.
                AdminConnection.Open()
                Dim Reader As SqlDataReader = AdminCommand.ExecuteReader()

                ' Every row is copied, including names that match no property, and a repeated Name
                ' leaves the last row read. Status is stored as text; the getters convert it with
                ' Visual Basic's Boolean conversion, so "True", "False", "1" or "0" read
                ' correctly, while other text, including the empty string a NULL Status gives
                ' through ToString, throws InvalidCastException when the property is read.
                While Reader.Read
                    Current.Session(Reader("Name").ToString) = Reader("Status").ToString
                End While
                ' Closing the reader before the connection is explicit here; the Using blocks also
                ' dispose both if an exception leaves early.
                Reader.Close()
                AdminConnection.Close()

            End Using
        End Using

        ' The result is always True when the method returns normally; failures reach the caller as
        ' exceptions, never as False.
        Return True

    End Function

    ''' <summary>
    ''' Every Boolean property follows this pattern: a missing session entry reads False, and a
    ''' present one is converted to Boolean from whatever was stored, a Boolean from a setter or
    ''' text from AssignVariablesV2.
    ''' </summary>
    Public Shared Property PracticalConfigured() As Boolean
        Get
            If Not Current.Session(_PracticalConfigured) Is Nothing Then
                Return Current.Session(_PracticalConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Storing a Boolean here replaces any text loaded from the table for the rest of the
            ' session, until AssignVariablesV2 runs again and resets defaults and rows.
            Current.Session(_PracticalConfigured) = value
        End Set
    End Property

    ''' <summary>
    ''' ClassroomConfigured is one of the 26 defaults, so after AssignVariablesV2 it reads True
    ''' unless a row with Name "ClassroomConfigured" says otherwise.
    ''' </summary>
    Public Shared Property ClassroomConfigured() As Boolean
        Get
            If Not Current.Session(_ClassroomConfigured) Is Nothing Then
                Return Current.Session(_ClassroomConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_ClassroomConfigured) = value
        End Set
    End Property

    Public Shared Property DashboardConfigured() As Boolean
        Get
            If Not Current.Session(_DashboardConfigured) Is Nothing Then
                Return Current.Session(_DashboardConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_DashboardConfigured) = value
        End Set
    End Property

    Public Shared Property CertificatesConfigured() As Boolean
        Get
            If Not Current.Session(_CertificatesConfigured) Is Nothing Then
                Return Current.Session(_CertificatesConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CertificatesConfigured) = value
        End Set
    End Property

    Public Shared Property ReportsConfigured() As Boolean
        Get
            If Not Current.Session(_ReportsConfigured) Is Nothing Then
                Return Current.Session(_ReportsConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_ReportsConfigured) = value
        End Set
    End Property

    Public Shared Property CostsTrackingConfigured() As Boolean
        Get
            If Not Current.Session(_CostsTrackingConfigured) Is Nothing Then
                Return Current.Session(_CostsTrackingConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CostsTrackingConfigured) = value
        End Set
    End Property

    Public Shared Property CompetenceConfigured() As Boolean
        Get
            If Not Current.Session(_CompetenceConfigured) Is Nothing Then
                Return Current.Session(_CompetenceConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CompetenceConfigured) = value
        End Set
    End Property
    ''' <summary>
    ''' Same pattern; LiveWebinarConfigured is forced True and then overridden only by a matching
    ''' row.
    ''' </summary>
    Public Shared Property LiveWebinarConfigured() As Boolean
        Get
            If Not Current.Session(_LiveWebinarConfigured) Is Nothing Then
                Return Current.Session(_LiveWebinarConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_LiveWebinarConfigured) = value
        End Set
    End Property
    Public Shared Property AgencyConfigured() As Boolean
        Get
            If Not Current.Session(_AgencyConfigured) Is Nothing Then
                Return Current.Session(_AgencyConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_AgencyConfigured) = value
        End Set
    End Property
    Public Shared Property CredentialsConfigured() As Boolean
        Get
            If Not Current.Session(_CredentialsConfigured) Is Nothing Then
                Return Current.Session(_CredentialsConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CredentialsConfigured) = value
        End Set
    End Property
    Public Shared Property SupervisorConfigured() As Boolean
        Get
            If Not Current.Session(_SupervisorConfigured) Is Nothing Then
                Return Current.Session(_SupervisorConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_SupervisorConfigured) = value
        End Set
    End Property

    Public Shared Property LicenseConfigured() As Boolean
        Get
            If Not Current.Session(_LicenseConfigured) Is Nothing Then
                Return Current.Session(_LicenseConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_LicenseConfigured) = value
        End Set
    End Property

    Public Shared Property NewsConfigured() As Boolean
        Get
            If Not Current.Session(_NewsConfigured) Is Nothing Then
                Return Current.Session(_NewsConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_NewsConfigured) = value
        End Set
    End Property

    ''' <summary>
    ''' ReimbursementConfigured is left out of the defaults in AssignVariablesV2, so it reads False
    ''' after loading unless a row named "ReimbursementConfigured" exists or it was set earlier in
    ''' the session.
    ''' </summary>
    Public Shared Property ReimbursementConfigured() As Boolean
        Get
            If Not Current.Session(_ReimbursementConfigured) Is Nothing Then
                Return Current.Session(_ReimbursementConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_ReimbursementConfigured) = value
        End Set
    End Property

    Public Shared Property LawEnforcementConfigured() As Boolean
        Get
            If Not Current.Session(_LawEnforcementConfigured) Is Nothing Then
                Return Current.Session(_LawEnforcementConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_LawEnforcementConfigured) = value
        End Set
    End Property

    ''' <summary>
    ''' FTOConfigured uses the key string "FTOConfigured" unchanged; a table row must carry that
    ''' Name to change it.
    ''' </summary>
    Public Shared Property FTOConfigured() As Boolean
        Get
            If Not Current.Session(_FTOConfigured) Is Nothing Then
                Return Current.Session(_FTOConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_FTOConfigured) = value
        End Set
    End Property


    Public Shared Property TuitionConfigured() As Boolean
        Get
            If Not Current.Session(_TuitionConfigured) Is Nothing Then
                Return Current.Session(_TuitionConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_TuitionConfigured) = value
        End Set
    End Property

    Public Shared Property AlertConfigured() As Boolean
        Get
            If Not Current.Session(_AlertConfigured) Is Nothing Then
                Return Current.Session(_AlertConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_AlertConfigured) = value
        End Set
    End Property

    Public Shared Property StudentCertificateConfigured() As Boolean
        Get
            If Not Current.Session(_StudentCertificateConfigured) Is Nothing Then
                Return Current.Session(_StudentCertificateConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_StudentCertificateConfigured) = value
        End Set
    End Property

    Public Shared Property ClassLogisticsConfigured() As Boolean
        Get
            If Not Current.Session(_ClassLogisticsConfigured) Is Nothing Then
                Return Current.Session(_ClassLogisticsConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_ClassLogisticsConfigured) = value
        End Set
    End Property


    Public Shared Property ClassPreRequisitesConfigured() As Boolean
        Get
            If Not Current.Session(_ClassPreRequisitesConfigured) Is Nothing Then
                Return Current.Session(_ClassPreRequisitesConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_ClassPreRequisitesConfigured) = value
        End Set
    End Property
    ''' <summary>
    ''' StudentPasswordHide has no default either; a fresh session reads False until a row or a
    ''' setter supplies a value.
    ''' </summary>
    Public Shared Property StudentPasswordHide() As Boolean
        Get
            If Not Current.Session(_StudentPasswordHide) Is Nothing Then
                Return Current.Session(_StudentPasswordHide)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_StudentPasswordHide) = value
        End Set
    End Property

    ''' <summary>
    ''' Both certificate options below are left alone by AssignVariablesV2, so they start False in a
    ''' new session and change only through a table row or the setter.
    ''' </summary>
    Public Shared Property CertAllowStudentViewIssuer() As Boolean
        Get
            If Not Current.Session(_CertAllowStudentViewIssuer) Is Nothing Then
                Return Current.Session(_CertAllowStudentViewIssuer)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CertAllowStudentViewIssuer) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads False when missing; a stored "1" reads True through the Boolean conversion, and a
    ''' stored "yes" throws InvalidCastException.
    ''' </summary>
    Public Shared Property CertAllowStudentPrint() As Boolean
        Get
            If Not Current.Session(_CertAllowStudentPrint) Is Nothing Then
                Return Current.Session(_CertAllowStudentPrint)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CertAllowStudentPrint) = value
        End Set
    End Property

    Public Shared Property TrainingObjectivesConfigured() As Boolean
        Get
            If Not Current.Session(_TrainingObjectivesConfigured) Is Nothing Then
                Return Current.Session(_TrainingObjectivesConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_TrainingObjectivesConfigured) = value
        End Set
    End Property

    Public Shared Property RostersConfigured() As Boolean
        Get
            If Not Current.Session(_RostersConfigured) Is Nothing Then
                Return Current.Session(_RostersConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RostersConfigured) = value
        End Set
    End Property

    Public Shared Property LodgingConfigured() As Boolean
        Get
            If Not Current.Session(_LodgingConfigured) Is Nothing Then
                Return Current.Session(_LodgingConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_LodgingConfigured) = value
        End Set
    End Property

    ''' <summary>
    ''' CreateConfigured is among the 26 defaults, so it reads True after loading unless a row turns
    ''' it off.
    ''' </summary>
    Public Shared Property CreateConfigured() As Boolean
        Get
            If Not Current.Session(_CreateConfigured) Is Nothing Then
                Return Current.Session(_CreateConfigured)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_CreateConfigured) = value
        End Set
    End Property

    ''' <summary>
    ''' HistoricalImport is the last default set in AssignVariablesV2 and follows the same override
    ''' rules as the others.
    ''' </summary>
    Public Shared Property HistoricalImport() As Boolean
        Get
            If Not Current.Session(_HistoricalImport) Is Nothing Then
                Return Current.Session(_HistoricalImport)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_HistoricalImport) = value
        End Set
    End Property

    ''' <summary>
    ''' Although declared near the end, DevPlanAccess is the second switch AssignVariablesV2 forces
    ''' True.
    ''' </summary>
    Public Shared Property DevPlanAccess() As Boolean
        Get
            If Not Current.Session(_DevPlanAccess) Is Nothing Then
                Return Current.Session(_DevPlanAccess)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_DevPlanAccess) = value
        End Set
    End Property

    ''' <summary>
    ''' HomePageDesign is typed Boolean like the switches; only a row named "HomePageDesign" or the
    ''' setter gives it a value, otherwise it reads False.
    ''' </summary>
    Public Shared Property HomePageDesign() As Boolean
        Get
            If Not Current.Session(_HomePageDesign) Is Nothing Then
                Return Current.Session(_HomePageDesign)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_HomePageDesign) = value
        End Set
    End Property

    ''' <summary>
    ''' AllowRepeatClasses has no default in AssignVariablesV2, so repeat classes read as disallowed
    ''' in any session where no row or setter supplied the value.
    ''' </summary>
    Public Shared Property AllowRepeatClasses() As Boolean
        Get
            If Not Current.Session(_AllowRepeatClasses) Is Nothing Then
                Return Current.Session(_AllowRepeatClasses)
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_AllowRepeatClasses) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored value's text, for example "25" when a row named "StudentsPerPage" has
    ''' Status 25, and an empty string when nothing was stored; parsing the text into a number is
    ''' left to callers.
    ''' </summary>
    Public Shared Property StudentsPerPage() As String
        Get
            If Not Current.Session(_StudentsPerPage) Is Nothing Then
                Return Current.Session(_StudentsPerPage).ToString
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            ' The setter stores the string as given, including Nothing, which makes the getter
            ' return an empty string again.
            Current.Session(_StudentsPerPage) = value
        End Set
    End Property
End Class
