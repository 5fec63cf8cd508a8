' Keeps the current user's student-area permission flags in ASP.NET session state, one Boolean per
' action. Every property reads and writes HttpContext.Current.Session under its own key field, so
' the properties are Shared in code but hold separate values for each user session. A flag reads
' False until something sets it in the same session, so whatever loads the role has to assign
' these flags before pages check them. All access needs a live request with session state
' available.
Imports System.Web

Partial Public Class SessionCurrentRole

#Region " students area "

#Region " modify organization "

    ''' <summary>
    ''' The value comes from the session of whichever request is running, so two users reading this
    ''' at once each see their own flag.
    ''' </summary>
    Public Shared Property RoleStudentsModifyOrganization() As Boolean
        Get
            ' A missing entry returns Nothing, which a Boolean property turns into False, so a
            ' fresh session reads False here until the setter runs.
            If HttpContext.Current.Session(_RoleStudentsModifyOrganization) Is Nothing Then Return Nothing
            ' The stored Object is converted to Boolean on return, so an entry written as True by
            ' the setter comes back True.
            Return HttpContext.Current.Session(_RoleStudentsModifyOrganization)
        End Get
        Set(ByVal value As Boolean)
            ' Replaces any earlier value under the key; storing False leaves an entry that the
            ' getter reads exactly as it reads a missing one.
            HttpContext.Current.Session(_RoleStudentsModifyOrganization) = value
        End Set
    End Property
#End Region

#Region " show social security number "

    ''' <summary>
    ''' Follows the same session pattern with its own key, _RoleStudentsShowSSNo, and reads no other
    ''' flag.
    ''' </summary>
    Public Shared Property RoleStudentsShowSSNo() As Boolean
        Get
            ' Example: in a session where nothing has assigned this key, the getter returns False,
            ' so a page checked before the role is loaded behaves as if the permission is absent.
            If HttpContext.Current.Session(_RoleStudentsShowSSNo) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowSSNo)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowSSNo) = value
        End Set
    End Property
#End Region

#Region " show drivers license "

    ''' <summary>
    ''' Each property needs a key distinct from every other flag's key; if two shared one, setting
    ''' either would change what both return.
    ''' </summary>
    Public Shared Property RoleStudentsShowDriversLicense() As Boolean
        Get
            ' A missing entry gives False, the same result as an explicit False.
            If HttpContext.Current.Session(_RoleStudentsShowDriversLicense) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowDriversLicense)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowDriversLicense) = value
        End Set
    End Property
#End Region

#Region " show skills "

    ''' <summary>
    ''' The show, add and remove flags for skills are independent: setting RoleStudentsAddSkill True
    ''' does not make this getter return True.
    ''' </summary>
    Public Shared Property RoleStudentsShowSkills() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsShowSkills) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowSkills)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowSkills) = value
        End Set
    End Property
#End Region

#Region " add skill "

    ''' <summary>
    ''' Read on its own, with no check of RoleStudentsShowSkills, so a session can hold add
    ''' permission without show permission.
    ''' </summary>
    Public Shared Property RoleStudentsAddSkill() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsAddSkill) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsAddSkill)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsAddSkill) = value
        End Set
    End Property
#End Region

#Region " remove skill "

    ''' <summary>
    ''' Stored and read under _RoleStudentsRemoveSkill only, with the same False default for an
    ''' unset session entry.
    ''' </summary>
    Public Shared Property RoleStudentsRemoveSkill() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsRemoveSkill) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsRemoveSkill)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsRemoveSkill) = value
        End Set
    End Property
#End Region

#Region " show supporting resources "

    ''' <summary>
    ''' Works like the skills flags: it is one of three separate supporting-resource flags with no
    ''' link between them in this code.
    ''' </summary>
    Public Shared Property RoleStudentsShowSupportingResources() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsShowSupportingResources) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowSupportingResources)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowSupportingResources) = value
        End Set
    End Property
#End Region

#Region " add supporting resource "

    ''' <summary>
    ''' Setting this True affects only this key; the show and remove flags for supporting resources
    ''' keep whatever value they already had in the session.
    ''' </summary>
    Public Shared Property RoleStudentsAddSupportingResource() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsAddSupportingResource) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsAddSupportingResource)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsAddSupportingResource) = value
        End Set
    End Property
#End Region

#Region " remove supporting resource "

    ''' <summary>
    ''' Reads False after the session ends or is abandoned, because the value lives only in that
    ''' session's state.
    ''' </summary>
    Public Shared Property RoleStudentsRemoveSupportingResource() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsRemoveSupportingResource) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsRemoveSupportingResource)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsRemoveSupportingResource) = value
        End Set
    End Property
#End Region

#Region " show employment record "

    ''' <summary>
    ''' Uses the same session-backed get and set pattern, under _RoleStudentsShowEmploymentRecord.
    ''' </summary>
    Public Shared Property RoleStudentsShowEmploymentRecord() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsShowEmploymentRecord) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowEmploymentRecord)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowEmploymentRecord) = value
        End Set
    End Property
#End Region

#Region " add employment record "

    ''' <summary>
    ''' Example: after RoleStudentsAddEmploymentRecord = True, this getter returns True for later
    ''' requests in the same session and False in any other session.
    ''' </summary>
    Public Shared Property RoleStudentsAddEmploymentRecord() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsAddEmploymentRecord) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsAddEmploymentRecord)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsAddEmploymentRecord) = value
        End Set
    End Property
#End Region

#Region " remove employment record "

    ''' <summary>
    ''' Like every flag here, it needs HttpContext.Current to be present, so calling it outside
    ''' request processing cannot reach a session.
    ''' </summary>
    Public Shared Property RoleStudentsRemoveEmploymentRecord() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsRemoveEmploymentRecord) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsRemoveEmploymentRecord)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsRemoveEmploymentRecord) = value
        End Set
    End Property
#End Region

#Region " show education history "

    ''' <summary>
    ''' Gives the education-history view its own permission flag, separate from the add and remove
    ''' education flags.
    ''' </summary>
    Public Shared Property RoleStudentsShowEducationHistory() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsShowEducationHistory) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowEducationHistory)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowEducationHistory) = value
        End Set
    End Property
#End Region

#Region " add education record "

    ''' <summary>
    ''' Stored independently, so granting add does not imply RoleStudentsShowEducationHistory.
    ''' </summary>
    Public Shared Property RoleStudentsAddEducationRecord() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsAddEducationRecord) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsAddEducationRecord)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsAddEducationRecord) = value
        End Set
    End Property
#End Region

#Region " remove education record "

    ''' <summary>
    ''' The getter's Nothing check returns False for an unset key instead of reading an absent
    ''' entry.
    ''' </summary>
    Public Shared Property RoleStudentsRemoveEducationRecord() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsRemoveEducationRecord) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsRemoveEducationRecord)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsRemoveEducationRecord) = value
        End Set
    End Property
#End Region

#Region " show student equipment "

    ''' <summary>
    ''' The equipment area has only a show flag and a modify flag, with no separate add or remove
    ''' flags.
    ''' </summary>
    Public Shared Property RoleStudentsShowStudentEquipment() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsShowStudentEquipment) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowStudentEquipment)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowStudentEquipment) = value
        End Set
    End Property
#End Region

#Region " modify student equipment "

    ''' <summary>
    ''' Read without regard to RoleStudentsShowStudentEquipment, so a caller must check each flag it
    ''' relies on.
    ''' </summary>
    Public Shared Property RoleStudentsModifyStudentEquipment() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsModifyStudentEquipment) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsModifyStudentEquipment)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsModifyStudentEquipment) = value
        End Set
    End Property
#End Region

#Region " show transcripts "

    ''' <summary>
    ''' Keyed by _RoleStudentsShowTranscripts, with the same False default when the session holds
    ''' nothing for it.
    ''' </summary>
    Public Shared Property RoleStudentsShowTranscripts() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsShowTranscripts) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsShowTranscripts)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsShowTranscripts) = value
        End Set
    End Property
#End Region

#Region " add external training "

    ''' <summary>
    ''' Kept separate from RoleStudentsAddGeneralTraining, so each kind of training entry can be
    ''' allowed on its own.
    ''' </summary>
    Public Shared Property RoleStudentsAddExternalTraining() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsAddExternalTraining) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsAddExternalTraining)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleStudentsAddExternalTraining) = value
        End Set
    End Property
#End Region

#Region " add general training "

    ''' <summary>
    ''' Last flag in the students area; it defaults to False until it is set, like every other flag
    ''' in this area.
    ''' </summary>
    Public Shared Property RoleStudentsAddGeneralTraining() As Boolean
        Get
            If HttpContext.Current.Session(_RoleStudentsAddGeneralTraining) Is Nothing Then Return Nothing
            Return HttpContext.Current.Session(_RoleStudentsAddGeneralTraining)
        End Get
        Set(ByVal value As Boolean)
            ' Writes only this key, so assigning it leaves every other student-area flag in the
            ' session unchanged.
            HttpContext.Current.Session(_RoleStudentsAddGeneralTraining) = value
        End Set
    End Property
#End Region

#End Region

End Class
