' Exposes the current user's role id and role permission flags as shared properties that read and
' write ASP.NET session state through HttpContext.Current.Session, so each visitor's flags live in
' that visitor's own session. Each private shared field holds the session key a property uses. The
' getters never throw for a missing entry: the role id falls back to String.Empty and every flag
' falls back to False. Setters simply overwrite the session entry, so whatever fills these flags
' must run before pages read them, or they read as denied.
Imports Telerik.Web.UI
Imports System.Web.UI
Imports System.Data.SqlClient
Imports System.Web.UI.Page
Imports System.Web.UI.WebControls
Imports System.Web.HttpContext
Imports System.Web.SessionState
Imports System.Web.Caching

Partial Public Class SessionCurrentRole

#Region "Properties"

    ''' <summary>
    ''' Session key for the role id; the property reads and writes the entry stored under this text,
    ''' not under the field name.
    ''' </summary>
    Private Shared _RoleId As String = "RoleId"

    ''' <summary>
    ''' Role id of the signed-in user as text, kept per session so it survives postbacks without a
    ''' lookup on each request.
    ''' </summary>
    Public Shared Property RoleId() As String
        Get
            ' A fresh session, or one where the id was never set or was set to Nothing, has no
            ' entry here, so the check keeps ToString from being called on Nothing.
            If Current.Session(_RoleId) IsNot Nothing Then
                ' ToString lets any stored type come back as text; an Integer 42 placed in the
                ' session by other code comes back as "42".
                Return Current.Session(_RoleId).ToString()
            Else
                ' An empty string stands for "no role chosen", so callers can test with
                ' String.IsNullOrEmpty rather than for Nothing.
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            ' Storing Nothing leaves the session entry empty, so the next read returns
            ' String.Empty.
            Current.Session(_RoleId) = value
        End Set
    End Property


    ' Organization

    Private Shared _RoleOrganizationTab = "RoleOrganizationTab"

    ''' <summary>
    ''' Flag for the organization tab; like every flag below, an absent entry reads as False, so a
    ''' permission is denied until something stores True.
    ''' </summary>
    Public Shared Property RoleOrganizationTab() As Boolean
        Get
            ' Missing entries are treated as denied rather than passed to CBool, which would turn
            ' Nothing into False anyway but keeps the default explicit.
            If Current.Session(_RoleOrganizationTab) Is Nothing Then
                Return False
            Else
                ' CBool accepts the Boolean the setter stores, as well as numbers (0 gives False,
                ' 5 gives True) and the strings "True" or "False"; any other string throws
                ' InvalidCastException.
                Return CBool(Current.Session(_RoleOrganizationTab))
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Writing False stores an entry, yet reads the same as never having been set, so the
            ' getter cannot tell "denied" from "not loaded".
            Current.Session(_RoleOrganizationTab) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key for the flag that allows adding an organization at the top level.
    ''' </summary>
    Private Shared _RoleOrganizationTopLevelAdd = "RoleOrganizationTopLevelAdd"

    ''' <summary>
    ''' Same missing-means-False pattern as the organization tab flag, stored under its own key.
    ''' </summary>
    Public Shared Property RoleOrganizationTopLevelAdd() As Boolean
        Get
            If Current.Session(_RoleOrganizationTopLevelAdd) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationTopLevelAdd))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationTopLevelAdd) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key for the flag that allows viewing organization details.
    ''' </summary>
    Private Shared _RoleOrganizationDetailsView = "RoleOrganizationDetailsView"

    ''' <summary>
    ''' Read by the same pattern; a session that has lost its entries reports this view as not
    ''' allowed.
    ''' </summary>
    Public Shared Property RoleOrganizationDetailsView() As Boolean
        Get
            If Current.Session(_RoleOrganizationDetailsView) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationDetailsView))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationDetailsView) = value
        End Set
    End Property

    ' Organization Children

    Private Shared _RoleOrganizationDetailsModify = "RoleOrganizationDetailsModify"

    ''' <summary>
    ''' Flag for changing organization details; kept apart from the view flag, so a role can view
    ''' details without the right to change them.
    ''' </summary>
    Public Shared Property RoleOrganizationDetailsModify() As Boolean
        Get
            If Current.Session(_RoleOrganizationDetailsModify) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationDetailsModify))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationDetailsModify) = value
        End Set
    End Property

    Private Shared _RoleOrganizationManageAdministratorsView = "RoleOrganizationManageAdministratorsView"
    ''' <summary>
    ''' Flag for viewing the organization's administrators; separate from the modify flag that
    ''' follows.
    ''' </summary>
    Public Shared Property RoleOrganizationManageAdministratorsView() As Boolean
        Get
            If Current.Session(_RoleOrganizationManageAdministratorsView) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationManageAdministratorsView))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationManageAdministratorsView) = value
        End Set
    End Property

    Private Shared _RoleOrganizationManageAdministratorsModify = "RoleOrganizationManageAdministratorsModify"
    ''' <summary>
    ''' Flag for changing the administrators list; any caller that needs both rights must check this
    ''' and the view flag on its own.
    ''' </summary>
    Public Shared Property RoleOrganizationManageAdministratorsModify() As Boolean
        Get
            If Current.Session(_RoleOrganizationManageAdministratorsModify) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationManageAdministratorsModify))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationManageAdministratorsModify) = value
        End Set
    End Property

    Private Shared _RoleOrganizationAdministratorAdd = "RoleOrganizationAdministratorAdd"

    ''' <summary>
    ''' Flag for adding an administrator to an organization.
    ''' </summary>
    Public Shared Property RoleOrganizationAdministratorAdd() As Boolean
        Get
            If Current.Session(_RoleOrganizationAdministratorAdd) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationAdministratorAdd))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationAdministratorAdd) = value
        End Set
    End Property

    Private Shared _RoleOrganizationAdministratorRemoveRole = "RoleOrganizationAdministratorRemoveRole"

    ''' <summary>
    ''' Flag for taking a role away from an organization administrator.
    ''' </summary>
    Public Shared Property RoleOrganizationAdministratorRemoveRole() As Boolean
        Get
            If Current.Session(_RoleOrganizationAdministratorRemoveRole) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationAdministratorRemoveRole))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationAdministratorRemoveRole) = value
        End Set
    End Property

    Private Shared _RoleOrganizationAdministratorAssignRole = "RoleOrganizationAdministratorAssignRole"

    ''' <summary>
    ''' Flag for giving a role to an organization administrator; its key and property name match, as
    ''' with every property above.
    ''' </summary>
    Public Shared Property RoleOrganizationAdministratorAssignRole() As Boolean
        Get
            If Current.Session(_RoleOrganizationAdministratorAssignRole) Is Nothing Then
                Return False
            Else
                Return CBool(Current.Session(_RoleOrganizationAdministratorAssignRole))
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session(_RoleOrganizationAdministratorAssignRole) = value
        End Set
    End Property

    ' Certify Organization


    'STUDENT ROLES

    Private Shared _RoleStudentsModifyOrganization = "RoleStudentsModifyOrganization"

    ''' <summary>
    ''' Session keys for the student permissions; each holds only the key text, and the data itself
    ''' sits in the session under that text.
    ''' </summary>
    Private Shared _RoleStudentsShowSSNo = "RoleStudentsShowSSNo"

    Private Shared _RoleStudentsShowDriversLicense = "RoleStudentsShowDriversLicense"

    Private Shared _RoleStudentsShowSkills = "RoleStudentsShowSkills"

    Private Shared _RoleStudentsAddSkill = "RoleStudentsAddSkill"

    ''' <summary>
    ''' Adding and removing skills have their own keys, so a role can get one right without the
    ''' other.
    ''' </summary>
    Private Shared _RoleStudentsRemoveSkill = "RoleStudentsRemoveSkill"

    Private Shared _RoleStudentsShowSupportingResources = "RoleStudentsShowSupportingResources"

    Private Shared _RoleStudentsAddSupportingResource = "RoleStudentsAddSupportingResource"

    Private Shared _RoleStudentsRemoveSupportingResource = "RoleStudentsRemoveSupportingResource"

    Private Shared _RoleStudentsShowEmploymentRecord = "RoleStudentsShowEmploymentRecord"

    Private Shared _RoleStudentsAddEmploymentRecord = "RoleStudentsAddEmploymentRecord"

    Private Shared _RoleStudentsRemoveEmploymentRecord = "RoleStudentsRemoveEmploymentRecord"

    Private Shared _RoleStudentsShowEducationHistory = "RoleStudentsShowEducationHistory"

    ''' <summary>
    ''' Education records follow the same show, add and remove split as the employment record keys
    ''' above.
    ''' </summary>
    Private Shared _RoleStudentsAddEducationRecord = "RoleStudentsAddEducationRecord"

    Private Shared _RoleStudentsRemoveEducationRecord = "RoleStudentsRemoveEducationRecord"

    Private Shared _RoleStudentsShowStudentEquipment = "RoleStudentsShowStudentEquipment"

    Private Shared _RoleStudentsModifyStudentEquipment = "RoleStudentsModifyStudentEquipment"

    ''' <summary>
    ''' Key for viewing transcripts; the details keys below split showing from changing a
    ''' transcript's details.
    ''' </summary>
    Private Shared _RoleStudentsShowTranscripts = "RoleStudentsShowTranscripts"

    Private Shared _RoleStudentsAddExternalTraining = "RoleStudentsAddExternalTraining"

    Private Shared _RoleStudentsAddGeneralTraining = "RoleStudentsAddGeneralTraining"

    Private Shared _RoleStudentsTranscriptsDetailsShow = "RoleStudentsTranscriptsDetailsShow"

    Private Shared _RoleStudentsTranscriptsDetailsModify = "RoleStudentsTranscriptsDetailsModify"

    Private Shared _RoleStudentsShowCertificates = "RoleStudentsShowCertificates"

    Private Shared _RoleStudentsConfigureCertificateOptions = "RoleStudentsConfigureCertificateOptions"

    ''' <summary>
    ''' Overall status and termination date each have a view key and a modify key.
    ''' </summary>
    Private Shared _RoleStudentsOverallStatusView = "RoleStudentsOverallStatusView"

    Private Shared _RoleStudentsOverallStatusModify = "RoleStudentsOverallStatusModify"

    Private Shared _RoleStudentsTerminationDateView = "RoleStudentsTerminationDateView"

    Private Shared _RoleStudentsTerminationDateModify = "RoleStudentsTerminationDateModify"

    ' CONTENT

    Private Shared _RoleContentTab = "RoleContentTab"

    ' COURSE

    Private Shared _RoleContentCoursesSection = "RoleContentCoursesSection"

    ''' <summary>
    ''' Course content keys cover add, delete, modify, upload, roles, revisions and categories; the
    ''' policy and survey groups below use the same ten suffixes.
    ''' </summary>
    Private Shared _RoleContentCoursesAdd = "RoleContentCoursesAdd"
    Private Shared _RoleContentCoursesDelete = "RoleContentCoursesDelete"
    Private Shared _RoleContentCoursesModify = "RoleContentCoursesModify"
    Private Shared _RoleContentCoursesUpload = "RoleContentCoursesUpload"
    Private Shared _RoleContentCoursesRolesView = "RoleContentCoursesRolesView"
    Private Shared _RoleContentCoursesRolesManage = "RoleContentCoursesRolesManage"
    Private Shared _RoleContentCoursesRevisionManage = "RoleContentCoursesRevisionManage"
    Private Shared _RoleContentCoursesCategoryAdd = "RoleContentCoursesCategoryAdd"
    Private Shared _RoleContentCoursesCategoryModify = "RoleContentCoursesCategoryModify"
    Private Shared _RoleContentCoursesCategoryDelete = "RoleContentCoursesCategoryDelete"

    ' POLICIES

    Private Shared _RoleContentPoliciesSection = "RoleContentPoliciesSection"

    ''' <summary>
    ''' Policy content keys use the same ten suffixes as the course group, with "Policies" in place
    ''' of "Courses".
    ''' </summary>
    Private Shared _RoleContentPoliciesAdd = "RoleContentPoliciesAdd"
    Private Shared _RoleContentPoliciesDelete = "RoleContentPoliciesDelete"
    Private Shared _RoleContentPoliciesModify = "RoleContentPoliciesModify"
    Private Shared _RoleContentPoliciesUpload = "RoleContentPoliciesUpload"
    Private Shared _RoleContentPoliciesRolesView = "RoleContentPoliciesRolesView"
    Private Shared _RoleContentPoliciesRolesManage = "RoleContentPoliciesRolesManage"
    Private Shared _RoleContentPoliciesRevisionManage = "RoleContentPoliciesRevisionManage"
    Private Shared _RoleContentPoliciesCategoryAdd = "RoleContentPoliciesCategoryAdd"
    Private Shared _RoleContentPoliciesCategoryModify = "RoleContentPoliciesCategoryModify"
    Private Shared _RoleContentPoliciesCategoryDelete = "RoleContentPoliciesCategoryDelete"

    ' SURVEYS

    Private Shared _RoleContentSurveysSection = "RoleContentSurveysSection"

    ''' <summary>
    ''' Survey content keys repeat the same ten suffixes with "Surveys" in the name.
    ''' </summary>
    Private Shared _RoleContentSurveysAdd = "RoleContentSurveysAdd"
    Private Shared _RoleContentSurveysDelete = "RoleContentSurveysDelete"
    Private Shared _RoleContentSurveysModify = "RoleContentSurveysModify"
    Private Shared _RoleContentSurveysUpload = "RoleContentSurveysUpload"
    Private Shared _RoleContentSurveysRolesView = "RoleContentSurveysRolesView"
    Private Shared _RoleContentSurveysRolesManage = "RoleContentSurveysRolesManage"
    Private Shared _RoleContentSurveysRevisionManage = "RoleContentSurveysRevisionManage"
    Private Shared _RoleContentSurveysCategoryAdd = "RoleContentSurveysCategoryAdd"
    Private Shared _RoleContentSurveysCategoryModify = "RoleContentSurveysCategoryModify"
    Private Shared _RoleContentSurveysCategoryDelete = "RoleContentSurveysCategoryDelete"

    ' CURRICULA

    Private Shared _RoleContentCurriculaSection = "RoleContentCurriculaSection"

    ''' <summary>
    ''' Curricula keys have six actions, without the Upload and Category keys found in the course,
    ''' policy and survey groups.
    ''' </summary>
    Private Shared _RoleContentCurriculaAdd = "RoleContentCurriculaAdd"
    Private Shared _RoleContentCurriculaDelete = "RoleContentCurriculaDelete"
    Private Shared _RoleContentCurriculaModify = "RoleContentCurriculaModify"
    Private Shared _RoleContentCurriculaRolesView = "RoleContentCurriculaRolesView"
    Private Shared _RoleContentCurriculaRolesManage = "RoleContentCurriculaRolesManage"
    Private Shared _RoleContentCurriculaRevisionManage = "RoleContentCurriculaRevisionManage"

    ' COLLECTIONS

    Private Shared _RoleContentCollectionsSection = "RoleContentCollectionsSection"

    ''' <summary>
    ''' Collection keys have category keys but no Upload key, giving nine actions.
    ''' </summary>
    Private Shared _RoleContentCollectionsAdd = "RoleContentCollectionsAdd"
    Private Shared _RoleContentCollectionsDelete = "RoleContentCollectionsDelete"
    Private Shared _RoleContentCollectionsModify = "RoleContentCollectionsModify"
    Private Shared _RoleContentCollectionsRolesView = "RoleContentCollectionsRolesView"
    Private Shared _RoleContentCollectionsRolesManage = "RoleContentCollectionsRolesManage"
    Private Shared _RoleContentCollectionsRevisionManage = "RoleContentCollectionsRevisionManage"
    Private Shared _RoleContentCollectionsCategoryAdd = "RoleContentCollectionsCategoryAdd"
    Private Shared _RoleContentCollectionsCategoryModify = "RoleContentCollectionsCategoryModify"
    Private Shared _RoleContentCollectionsCategoryDelete = "RoleContentCollectionsCategoryDelete"

    ' LIVE TAB

    Private Shared _RoleLiveTab = "RoleLiveTab"

    ' Live Classroom

    Private Shared _RoleLiveScheduleClass = "RoleLiveScheduleClass"

    ''' <summary>
    ''' Keys for live class actions: editing, cancelling and the class roster, alongside scheduling.
    ''' </summary>
    Private Shared _RoleLiveEditClass = "RoleLiveEditClass"

    Private Shared _RoleLiveCancelClass = "RoleLiveCancelClass"

    Private Shared _RoleLiveRosterClass = "RoleLiveRosterClass"

    ''' <summary>
    ''' Instructor limits have a view key and a manage key.
    ''' </summary>
    Private Shared _RoleLiveLimitInstructorView = "RoleLiveLimitInstructorView"

    Private Shared _RoleLiveLimitInstructorManage = "RoleLiveLimitInstructorManage"

    ''' <summary>
    ''' Key for a flag whose name limits instructor scheduling to the user's own organization.
    ''' </summary>
    Private Shared _RoleLiveScheduleInstructorOnlyForThisOrganization = "RoleLiveScheduleInstructorOnlyForThisOrganization"

    'APPROVE TAB
    Private Shared _RoleApproveTab = "RoleApproveTab"

    'ENROLL TAB
    Private Shared _RoleEnrollTab = "RoleEnrollTab"

    ''' <summary>
    ''' Keys for the enroll tab's four areas: online, live, curriculum and plans.
    ''' </summary>
    Private Shared _RoleEnrollOnline = "RoleEnrollOnline"

    Private Shared _RoleEnrollLive = "RoleEnrollLive"

    Private Shared _RoleEnrollCurriculum = "RoleEnrollCurriculum"

    Private Shared _RoleEnrollPlans = "RoleEnrollPlans"

    ''' <summary>
    ''' Online enrollment keys cover admin, open and request modes, plus adding, uploading a student
    ''' file and removing students.
    ''' </summary>
    Private Shared _RoleEnrollOnlineAdmin = "RoleEnrollOnlineAdmin"

    Private Shared _RoleEnrollOnlineOpen = "RoleEnrollOnlineOpen"

    Private Shared _RoleEnrollOnlineRequest = "RoleEnrollOnlineRequest"

    Private Shared _RoleEnrollOnlineAddStudent = "RoleEnrollOnlineAddStudent"

    Private Shared _RoleEnrollOnlineUploadStudentFile = "RoleEnrollOnlineUploadStudentFile"

    Private Shared _RoleEnrollOnlineRemoveStudent = "RoleEnrollOnlineRemoveStudent"

    ''' <summary>
    ''' Live enrollment repeats the online keys and adds an OpenLimited key between Open and
    ''' Request.
    ''' </summary>
    Private Shared _RoleEnrollLiveAdmin = "RoleEnrollLiveAdmin"

    Private Shared _RoleEnrollLiveOpen = "RoleEnrollLiveOpen"

    Private Shared _RoleEnrollLiveOpenLimited = "RoleEnrollLiveOpenLimited"

    Private Shared _RoleEnrollLiveRequest = "RoleEnrollLiveRequest"

    Private Shared _RoleEnrollLiveAddStudent = "RoleEnrollLiveAddStudent"

    Private Shared _RoleEnrollLiveUploadStudentFile = "RoleEnrollLiveUploadStudentFile"

    Private Shared _RoleEnrollLiveRemoveStudent = "RoleEnrollLiveRemoveStudent"


    ''' <summary>
    ''' Curriculum enrollment has admin and open keys, but no request key.
    ''' </summary>
    Private Shared _RoleEnrollCurriculumAdmin = "RoleEnrollCurriculumAdmin"

    Private Shared _RoleEnrollCurriculumOpen = "RoleEnrollCurriculumOpen"

    Private Shared _RoleEnrollCurriculumAddStudent = "RoleEnrollCurriculumAddStudent"

    Private Shared _RoleEnrollCurriculumUploadStudentFile = "RoleEnrollCurriculumUploadStudentFile"

    Private Shared _RoleEnrollCurriculumRemoveStudent = "RoleEnrollCurriculumRemoveStudent"

    ''' <summary>
    ''' Plans enrollment has only the add, upload and remove student keys.
    ''' </summary>
    Private Shared _RoleEnrollPlansAddStudent = "RoleEnrollPlansAddStudent"

    Private Shared _RoleEnrollPlansUploadStudentFile = "RoleEnrollPlansUploadStudentFile"

    Private Shared _RoleEnrollPlansRemoveStudent = "RoleEnrollPlansRemoveStudent"

    ' REPORTS TAB
    Private Shared _RoleReportsTab = "RoleReportsTab"

    ''' <summary>
    ''' One view key for each sub-tab of the reports tab, thirteen in all.
    ''' </summary>
    Private Shared _RoleReportsGraphsTabView = "RoleReportsGraphsTabView"

    Private Shared _RoleReportsStatisticsTabView = "RoleReportsStatisticsTabView"

    Private Shared _RoleReportsReportsTabView = "RoleReportsReportsTabView"

    Private Shared _RoleReportsCustomTabView = "RoleReportsCustomTabView"

    Private Shared _RoleReportsOrganizationsTabView = "RoleReportsOrganizationsTabView"

    Private Shared _RoleReportsStudentsTabView = "RoleReportsStudentsTabView"

    Private Shared _RoleReportsActivityTabView = "RoleReportsActivityTabView"

    Private Shared _RoleReportsContentTabView = "RoleReportsContentTabView"

    Private Shared _RoleReportsLiveClassesTabView = "RoleReportsLiveClassesTabView"

    Private Shared _RoleReportsCertificatesTabView = "RoleReportsCertificatesTabView"

    Private Shared _RoleReportsMiscTabView = "RoleReportsMiscTabView"

    Private Shared _RoleReportsSQLTabView = "RoleReportsSQLTabView"

    Private Shared _RoleReportsRunQueryTabView = "RoleReportsRunQueryTabView"

    ' CERTIFICATE TAB
    Private Shared _RoleCertificateTab = "RoleCertificateTab"

    ''' <summary>
    ''' Certificate keys for single add, delete, assign and issue, and separate keys for bulk delete
    ''' and bulk issue.
    ''' </summary>
    Private Shared _RoleCertificateAdd = "RoleCertificateAdd"

    Private Shared _RoleCertificateDelete = "RoleCertificateDelete"

    Private Shared _RoleCertificateAssigned = "RoleCertificateAssigned"

    Private Shared _RoleCertificateIssue = "RoleCertificateIssue"

    Private Shared _RoleCertificateBulkDelete = "RoleCertificateBulkDelete"

    Private Shared _RoleCertificateBulkIssue = "RoleCertificateBulkIssue"

    ''' <summary>
    ''' Key for the FTO tab; it sits here, after the certificate keys, not with the setup keys.
    ''' </summary>
    Private Shared _RoleFTOTab = "RoleFTOTab"

    'ANALYSIS TAB
    Private Shared _RoleAnalysisTab = "RoleAnalysisTab"

    'SETUP TAB
    Private Shared _RoleSetupTab = "RoleSetupTab"

    ''' <summary>
    ''' One key for each area of the setup tab; the lodging key follows further down.
    ''' </summary>
    Private Shared _RoleSetupManagement = "RoleSetupManagement"

    Private Shared _RoleSetupCommunication = "RoleSetupCommunication"

    Private Shared _RoleSetupCertificates = "RoleSetupCertificates"

    Private Shared _RoleSetupRoles = "RoleSetupRoles"

    Private Shared _RoleSetupThemes = "RoleSetupThemes"

    Private Shared _RoleSetupFTO = "RoleSetupFTO"

    Private Shared _RoleSetupStudentExperience = "RoleSetupStudentExperience"

    Private Shared _RoleSetupOrganization = "RoleSetupOrganization"

    Private Shared _RoleSetupProviders = "RoleSetupProviders"

    Private Shared _RoleSetupLogistics = "RoleSetupLogistics"

    Private Shared _RoleSetupCourses = "RoleSetupCourses"

    Private Shared _RoleSetupStudentFields = "RoleSetupStudentFields"

    Private Shared _RoleSetupHousekeeping = "RoleSetupHousekeeping"

    Private Shared _RoleSetupMisc = "RoleSetupMisc"

    Private Shared _RoleSetupTuition = "RoleSetupTuition"

    Private Shared _RoleSetupScorm = "RoleSetupScorm"

    Private Shared _RoleSetupArchive = "RoleSetupArchive"

    'Lodging
    Private Shared _RoleSetupLodging = "RoleSetupLodging"

    'DONE SETUP

    Private Shared _RoleCreateTab = "RoleCreateTab"

    'Done Create

    Private Shared _RoleTranscripts = "RoleTranscriptsTab"

    ''' <summary>
    ''' Keys for single-feature flags; most of them store text equal to the field name.
    ''' </summary>
    Private Shared _RoleEvaluations = "RoleEvaluations"

    Private Shared _RoleClassroom = "RoleClassroom"

    Private Shared _RoleCompetence = "RoleCompetence"

    Private Shared _RoleDiscuss = "RoleDiscuss"

    ''' <summary>
    ''' This field's name has a doubled "e", but the key it stores is "RoleEmail", and only the
    ''' stored text matters for the session lookup.
    ''' </summary>
    Private Shared _RoleeMail = "RoleEmail"

    Private Shared _RoleCosts = "RoleCosts"

    Private Shared _RoleImportExport = "RoleImportExport"

    Private Shared _RoleNews = "RoleNews"

    Private Shared _RoleSupervisor = "RoleSupervisor"

    Private Shared _RoleInstructor = "RoleInstructor"

    Private Shared _RoleReimburse = "RoleReimburse"

    ''' <summary>
    ''' These keys are declared As String, where most fields above have no type clause; the stored
    ''' key text is used the same way either way.
    ''' </summary>
    Private Shared _RoleShowProcess As String = "RoleShowProcess"
    Private Shared _RoleShowDevelopmentPlan As String = "RoleShowDevelopmentPlan"
    Private Shared _RoleShowTraining As String = "RoleShowTraining"
    Private Shared _RoleShowCalendar As String = "RoleShowCalendar"
    Private Shared _RoleShowTranscripts As String = "RoleShowTranscripts"
    Private Shared _RoleShowAccount As String = "RoleShowAccount"
    Private Shared _RoleShowHome As String = "RoleShowHome"
    Private Shared _RoleShowDashboard As String = "RoleShowDashboard"

    ''' <summary>
    ''' Key for the FTO display flag, set apart from the other display keys above.
    ''' </summary>
    Private Shared _RoleShowFTO As String = "RoleShowFTO"

#End Region

End Class
