' Keeps a set of per-user yes/no flags in the ASP.NET session of the current request, with one
' shared property per flag, so any page can read or set them without holding an instance. Each
' property pairs with a private shared key field. The getter looks that key up in
' HttpContext.Current.Session and the setter writes to it, so the state lives in the session
' rather than in the class. A flag that was never set reads as False, so a setter must run in a
' session before any reader there can see True. Every call needs a live request with session state
' enabled.
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.SessionState.HttpSessionState

Partial Public Class SessionCurrentRole

    ''' <summary>
    ''' Each of these shared fields holds the session key string for one property below. A property
    ''' reads and writes only the entry named by its own field, so the strings must stay distinct:
    ''' two fields with the same text would make two properties share one flag. Changing a string
    ''' also leaves any value already stored under the old text unreachable, and the property then
    ''' reads False.
    ''' </summary>
    Private Shared _RoleOrganizationAddChild As Object = "RoleOrganizationAddChild"
    Private Shared _RoleOrganizationCertifyOrganizationView As Object = "RoleOrganizationCertifyOrganizationView"
    Private Shared _RoleOrganizationCertifyOrganizationModify As Object = "RoleOrganizationCertifyOrganizationModify"
    Private Shared _RoleOrganizationCertifyOrganizationAssign As Object = "RoleOrganizationCertifyOrganizationAssign"
    Private Shared _RoleOrganizationCertifyOrganizationDelete As Object = "RoleOrganizationCertifyOrganizationDelete"
    Private Shared _RoleOrganizationRemove As Object = "RoleOrganizationRemove"
    ''' <summary>
    ''' From here on the keys belong to the student flags and follow the same rule of one key per
    ''' property as the organization keys above.
    ''' </summary>
    Private Shared _RoleStudentsTab As Object = "RoleStudentsTab"
    Private Shared _RoleStudentsAdd As Object = "RoleStudentsAdd"
    Private Shared _RoleStudentsAddOtherOrganization As Object = "RoleStudentsAddOtherOrganization"
    Private Shared _RoleStudentsModify As Object = "RoleStudentsModify"
    Private Shared _RoleStudentsDelete As Object = "RoleStudentsDelete"
    Private Shared _RoleStudentsAssignRole As Object = "RoleStudentsAssignRole"
    Private Shared _RoleStudentsShowPrimaryId As Object = "RoleStudentsShowPrimaryId"
    Private Shared _RoleStudentsShowStudentId As Object = "RoleStudentsShowStudentId"
    Private Shared _RoleStudentsShowPID As Object = "RoleStudentsShowPID"
    Private Shared _RoleStudentsShowBadgeNo As Object = "RoleStudentsShowBadgeNo"
    Private Shared _RoleStudentsShowNotes As Object = "RoleStudentsShowNotes"
    Private Shared _RoleStudentsAddPicture As Object = "RoleStudentsAddPicture"
    Private Shared _RoleStudentsModifyDetails As Object = "RoleStudentsModifyDetails"
    Private Shared _RoleStudentsModifyLoginPassword As Object = "RoleStudentsModifyLoginPassword"

#Region " Role Definitions "

    'SystemAdminRole
    'InternationalReportsRole
    'RoleOrganizationMaintenanceRole
    'RoleCountryMaintenanceRole
    'LeadFacilitatorsRole
    'ServiceProvidersRole
    'RoleOrganizationAddChild()
    'RoleOrganizationCertifyOrganizationView()
    'RoleOrganizationCertifyOrganizationModify()
    'RoleOrganizationCertifyOrganizationAssign()
    'RoleOrganizationCertifyOrganizationDelete()
    'RoleOrganizationRemove()
    'RoleOrganizationLeadFacilitatorAdd()
    'RoleOrganizationLeadFacilitatorRemove()
    'RoleMultipleGraduationRole
    'RoleStudentsAdd()
    'RoleStudentsModify()
    'RoleStudentsDelete()
    'RoleStudentsAddOtherOrganization()
    'RoleStudentsModifyDetails()
    'RoleStudentsAddPicture()
    'RoleStudentsViewNotes()
    'RoleStudentsViewHistory()
    'RoleStudentsModifyLoginPassword()
    'RoleStudentsShowPrimaryId()
    'RoleStudentsShowStudentId()
    'RoleStudentsShowPID()
    'RoleStudentsShowBadgeNo()
    'RoleStudentsShowLabels()
    'RoleStudentsCreateRole()
    'RoleStudentsAssignRole()
    'RoleStudentsChildrenAssignRole()
    'RoleStudentsChildrenModify()
    'RolesParentsAddStudent()
    'RolesParentsModifyStudent()
    'RolesGuardiansRemove()
    'RolesActivitiesParentsRole()
    'RoleEngagementStudentsTab()
    'RoleAcademicsStudentsTab()
    'RoleSchoolStudentsTab()
    'RoleLeadershipStudentsTab()
    'RoleRecognitionsStudentsTab()
    'RoleTestingStudentsTab()
    'RoleHoursStudentsTab()
    'RoleCoursesStudentsTab()
    'RoleNotesStudentsTab()
    'RoleHistoryStudentsTab()
    'RoleStudentsAttendanceTab()
    'RoleStudentsPhases()
    'RoleStudentsHours()
    'RoleReportsApplicantsReportRole
    'RoleReportsInactiveandUnassignedRole
    'RoleReportsSensitiveInfoRole
    'RoleReportsTextNumberRole
    'RoleReportsHoursSearchRole
    'RoleReportsAcademicPerformanceReportRole
    'RoleReportsCoursesReportRole
    'RoleReportsIncompletePhasesRole
    'RoleMassAddTestsRole
    'RoleValidationProcessRole
    'RoleMasterScheduleRole
    'RolesSchoolNonAttendanceRole
    'RoleStudentInformationRole
    'RoleStudentsPsychoEducationalEvaluationsRole
    'RoleStudentsOtherTestsRole
    'RoleValidationRoleOrgCertification()
    'RolesRegionMaintenanceRole
    'RolesStatesMaintenanceRole
    'RolesCitiesMaintenanceRole
    'RolesPlacesMaintenanceRole
    'RolesCourseMaintenanceRole
    'RolesBenefitsMaintenanceRole
    'RolesFromsMaintenanceRole
    'RolesForeignSchoolsMaintenanceRole
    'RolesTestTypesMaintenanceRole
    'RolesTestResultsMaintenanceRole
    'RolesUniversitiesMaintenanceRole
    'RolesCoursesFilters()
    'RolesStudentSearchFilters()


#End Region

#Region " System Admin Role "

#Region " Organization "

    ''' <summary>
    ''' Every property in this file has this shape. The getter returns False for a missing session
    ''' entry and otherwise converts the stored object to Boolean, and the setter overwrites the
    ''' entry. The fields and properties are Shared, but the storage is the per-user session, so two
    ''' users see separate values under the same key.
    ''' </summary>
    Public Shared Property RoleOrganizationAddChild() As Boolean
        Get
            ' A session that never stored this key gives Nothing here, and the property then
            ' reports False. For example, a fresh session reads False until some code assigns True
            ' through the setter.
            If Current.Session.Item(_RoleOrganizationAddChild) Is Nothing Then Return False
            ' The entry comes back as Object and is converted to Boolean on return. Values written
            ' by the setter are boxed Booleans and come back unchanged. A value of another type
            ' stored under the same key by other code is converted by VB rules: the string "True"
            ' becomes True, and text that is not a Boolean raises InvalidCastException.
            Return Current.Session.Item(_RoleOrganizationAddChild)
        End Get
        Set(ByVal value As Boolean)
            ' The value is stored boxed under the key and replaces any earlier entry, so the last
            ' write in the session wins. Writing False leaves an entry that reads back as False,
            ' the same result as having no entry.
            Current.Session.Item(_RoleOrganizationAddChild) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the flag under _RoleOrganizationCertifyOrganizationView, which is False
    ''' when the session has no entry for it.
    ''' </summary>
    Public Shared Property RoleOrganizationCertifyOrganizationView() As Boolean
        Get
            If Current.Session.Item(_RoleOrganizationCertifyOrganizationView) Is Nothing Then Return False
            Return Current.Session.Item(_RoleOrganizationCertifyOrganizationView)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleOrganizationCertifyOrganizationView) = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern, backed by _RoleOrganizationCertifyOrganizationModify. This flag is independent
    ''' of the View flag above, so setting one does not change the other.
    ''' </summary>
    Public Shared Property RoleOrganizationCertifyOrganizationModify() As Boolean
        Get
            If Current.Session.Item(_RoleOrganizationCertifyOrganizationModify) Is Nothing Then Return False
            Return Current.Session.Item(_RoleOrganizationCertifyOrganizationModify)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleOrganizationCertifyOrganizationModify) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleOrganizationCertifyOrganizationAssign. It defaults to False and
    ''' holds whatever was last assigned in this session.
    ''' </summary>
    Public Shared Property RoleOrganizationCertifyOrganizationAssign() As Boolean
        Get
            If Current.Session.Item(_RoleOrganizationCertifyOrganizationAssign) Is Nothing Then Return False
            Return Current.Session.Item(_RoleOrganizationCertifyOrganizationAssign)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleOrganizationCertifyOrganizationAssign) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleOrganizationCertifyOrganizationDelete. An unset entry reads False,
    ''' and setting True persists for the rest of the session.
    ''' </summary>
    Public Shared Property RoleOrganizationCertifyOrganizationDelete() As Boolean
        Get
            If Current.Session.Item(_RoleOrganizationCertifyOrganizationDelete) Is Nothing Then Return False
            Return Current.Session.Item(_RoleOrganizationCertifyOrganizationDelete)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleOrganizationCertifyOrganizationDelete) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleOrganizationRemove, with the same missing-means-False rule as the
    ''' other organization flags.
    ''' </summary>
    Public Shared Property RoleOrganizationRemove() As Boolean
        Get
            If Current.Session.Item(_RoleOrganizationRemove) Is Nothing Then Return False
            Return Current.Session.Item(_RoleOrganizationRemove)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleOrganizationRemove) = value
        End Set
    End Property

#End Region ' Organization

#Region " Students "

    ''' <summary>
    ''' Session flag under _RoleStudentsTab. It is stored separately from the individual student
    ''' flags below, so setting it changes none of them.
    ''' </summary>
    Public Shared Property RoleStudentsTab() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsTab) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsTab)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsTab) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsAdd. It reads False until assigned in the current session.
    ''' </summary>
    Public Shared Property RoleStudentsAdd() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsAdd) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsAdd)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsAdd) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsAddOtherOrganization. It is kept apart from the
    ''' RoleStudentsAdd flag, and each must be set on its own.
    ''' </summary>
    Public Shared Property RoleStudentsAddOtherOrganization() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsAddOtherOrganization) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsAddOtherOrganization)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsAddOtherOrganization) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsModify. It is independent of RoleStudentsModifyDetails and
    ''' RoleStudentsModifyLoginPassword further down.
    ''' </summary>
    Public Shared Property RoleStudentsModify() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsModify) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsModify)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsModify) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsDelete. A missing entry gives False.
    ''' </summary>
    Public Shared Property RoleStudentsDelete() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsDelete) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsDelete)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsDelete) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsAssignRole, with the same defaulting and last-write-wins
    ''' behavior as the rest.
    ''' </summary>
    Public Shared Property RoleStudentsAssignRole() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsAssignRole) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsAssignRole)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsAssignRole) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsShowPrimaryId. It is False in any session that has not
    ''' stored it.
    ''' </summary>
    Public Shared Property RoleStudentsShowPrimaryId() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsShowPrimaryId) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsShowPrimaryId)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsShowPrimaryId) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsShowStudentId, stored separately from the primary id flag
    ''' above.
    ''' </summary>
    Public Shared Property RoleStudentsShowStudentId() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsShowStudentId) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsShowStudentId)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsShowStudentId) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsShowPID. It reads False when unset.
    ''' </summary>
    Public Shared Property RoleStudentsShowPID() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsShowPID) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsShowPID)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsShowPID) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsShowBadgeNo. Its value persists only as long as the session
    ''' does.
    ''' </summary>
    Public Shared Property RoleStudentsShowBadgeNo() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsShowBadgeNo) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsShowBadgeNo)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsShowBadgeNo) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsShowNotes. Its getter returns False until the setter has
    ''' stored a value.
    ''' </summary>
    Public Shared Property RoleStudentsShowNotes() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsShowNotes) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsShowNotes)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsShowNotes) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsAddPicture, which follows the shared getter and setter
    ''' pattern.
    ''' </summary>
    Public Shared Property RoleStudentsAddPicture() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsAddPicture) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsAddPicture)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsAddPicture) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsModifyDetails, kept separate from RoleStudentsModify.
    ''' </summary>
    Public Shared Property RoleStudentsModifyDetails() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsModifyDetails) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsModifyDetails)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsModifyDetails) = value
        End Set
    End Property

    ''' <summary>
    ''' Session flag under _RoleStudentsModifyLoginPassword. Like every flag in this file, it needs
    ''' an active session and defaults to False when its entry is absent.
    ''' </summary>
    Public Shared Property RoleStudentsModifyLoginPassword() As Boolean
        Get
            If Current.Session.Item(_RoleStudentsModifyLoginPassword) Is Nothing Then Return False
            Return Current.Session.Item(_RoleStudentsModifyLoginPassword)
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleStudentsModifyLoginPassword) = value
        End Set
    End Property

#End Region ' Students

#End Region ' System Admin Role

End Class
