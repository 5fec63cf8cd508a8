''' <summary>
''' Stores and reads a group role's id and its per-area access settings as String values in the
''' current user's ASP.NET session. Each public shared property is paired with a private shared
''' field whose text, identical to the property's name, is the session key. The setter writes the
''' given value under that key, and the getter reads it back, returning String.Empty when nothing is
''' stored and otherwise the stored object's ToString text. The class keeps no values of its own:
''' the shared fields hold only key names, so what one user sets stays in that user's session and is
''' not seen by another. Every access needs a live HttpContext with session state enabled. Nothing
''' here links one setting to another, so callers decide what each value means and must set them
''' before reading, since unset keys read back as String.Empty.
''' </summary>
Public Class SessionGroupRole

#Region "Group Properties"
    ''' <summary>
    ''' Holds the session key for GroupRoleId, not the id itself; it is shared by all requests, but
    ''' nothing in the class reassigns it. Each key must stay unique within the class, because two
    ''' fields with equal text would make their properties read and write the same session slot.
    ''' </summary>
    Private Shared _GroupRoleId As String = "GroupRoleId"
    ''' <summary>
    ''' Reading after a set returns what was set; for example, after GroupRoleId = "7", a later
    ''' request in the same session reads "7". In another user's session the same read returns
    ''' String.Empty until that session sets it.
    ''' </summary>
    Public Shared Property GroupRoleId() As String

        Get
            ' HttpContext.Current is Nothing outside a request, and Session is Nothing when the
            ' handler has session state disabled; either case raises a NullReferenceException here
            ' rather than returning String.Empty.
            If System.Web.HttpContext.Current.Session(_GroupRoleId) Is Nothing Then
                ' A key that was never set, was removed, or was explicitly set to Nothing all come
                ' back as String.Empty, so a caller cannot tell "no role" from "role set to an
                ' empty string".
                Return String.Empty
            End If

            ' The session indexer is called a second time here instead of reusing the first
            ' result. Storing a non-String object directly under this key still works; for
            ' example, a Boolean True would be returned as the text "True".
            Return System.Web.HttpContext.Current.Session(_GroupRoleId).ToString()
        End Get

        Set(value As String)
            ' No validation or trimming is applied, so " 7" and "7" are stored and later compared
            ' as different strings. Assigning Nothing stores a null entry, which the getter turns
            ' into String.Empty.
            System.Web.HttpContext.Current.Session(_GroupRoleId) = value
        End Set
    End Property
#End Region

#Region "Roles for Each menu Node"

    ' Organization Detail
    Private Shared _GroupRoleOrganization = "GroupRoleOrganization"
    ''' <summary>
    ''' Same read/write pattern as GroupRoleId, but keyed on "GroupRoleOrganization". Its field has
    ''' no As clause, so the key is held in an Object field.
    ''' </summary>
    Public Shared Property GroupRoleOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleOrganization) Is Nothing Then
                Return String.Empty
            End If

            ' ToString on a stored String returns that string unchanged, so the value read is
            ' exactly what the setter last wrote in this session.
            Return System.Web.HttpContext.Current.Session(_GroupRoleOrganization).ToString()
        End Get
        Set(value As String)
            ' The value persists across requests in the same session until the session times out,
            ' is abandoned, or is cleared; after Session.Clear, this property reads String.Empty
            ' again.
            System.Web.HttpContext.Current.Session(_GroupRoleOrganization) = value
        End Set
    End Property

    ' Students 
    Private Shared _GroupRoleStudents = "GroupRoleStudents"
    ''' <summary>
    ''' This setting and the Students action settings below it are independent session keys. Setting
    ''' GroupRoleStudents does not set or clear GroupRoleStudentsAdd, Modify, Delete or AssignRole.
    ''' </summary>
    Public Shared Property GroupRoleStudents() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudents) Is Nothing Then
                Return String.Empty
            End If

            ' The returned text is whatever was stored; the property does no parsing, so any rule
            ' about which strings grant access lives in the code that compares these values.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudents).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudents) = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without an As clause, so the field is typed Object, which compiles only with Option
    ''' Strict Off. At run time it holds a String, so the Session indexer call is resolved
    ''' late-bound to the name-keyed overload.
    ''' </summary>
    Private Shared _GroupRoleStudentsAdd = "GroupRoleStudentsAdd"
    Public Shared Property GroupRoleStudentsAdd() As String
        Get
            ' The Is Nothing test covers both a missing key and a key stored with a null value, so
            ' either reads as String.Empty.
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsAdd) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsAdd).ToString()
        End Get
        Set(value As String)
            ' Writes only the "GroupRoleStudentsAdd" slot; the neighbouring Students keys are
            ' untouched.
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsAdd) = value
        End Set
    End Property

    ''' <summary>
    ''' Key text for the Students modify setting; changing this string means values already stored
    ''' in live sessions under the old text are no longer read by this property.
    ''' </summary>
    Private Shared _GroupRoleStudentsModify = "GroupRoleStudentsModify"
    Public Shared Property GroupRoleStudentsModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsModify) Is Nothing Then
                Return String.Empty
            End If

            ' Returns the stored value's text without any case normalisation, so callers comparing
            ' against a fixed string must match case exactly.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsModify).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsModify) = value
        End Set
    End Property

    ''' <summary>
    ''' Key for the Students delete setting; like the other fields without an As clause, it is an
    ''' Object holding the key text.
    ''' </summary>
    Private Shared _GroupRoleStudentsDelete = "GroupRoleStudentsDelete"
    Public Shared Property GroupRoleStudentsDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsDelete) Is Nothing Then
                Return String.Empty
            End If

            ' A stored empty string and an absent key produce the same String.Empty result here.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsDelete).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsDelete) = value
        End Set
    End Property

    ''' <summary>
    ''' Key for the Students role-assignment setting, stored separately from the GroupRoleId value
    ''' at the top of the class.
    ''' </summary>
    Private Shared _GroupRoleStudentsAssignRole = "GroupRoleStudentsAssignRole"
    Public Shared Property GroupRoleStudentsAssignRole() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsAssignRole) Is Nothing Then
                Return String.Empty
            End If

            ' The read does not depend on any other property having been set first; reading it
            ' before any setter runs simply yields String.Empty.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsAssignRole).ToString()
        End Get
        Set(value As String)
            ' Assignment replaces any earlier value for this key in the session; no history of
            ' earlier values is kept.
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsAssignRole) = value
        End Set
    End Property

    ' Students: Allow to see particular fields on Student Details
    Private Shared _GroupRoleStudentsShowPrimaryId As String = "GroupRoleStudentsShowPrimaryId"
    ''' <summary>
    ''' The Show settings from here on are declared with As String, so their keys are strongly typed
    ''' and the Session indexer call binds at compile time.
    ''' </summary>
    Public Shared Property GroupRoleStudentsShowPrimaryId() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowPrimaryId) Is Nothing Then
                Return String.Empty
            End If

            ' The value is only the stored text for this setting; this property never reads or
            ' returns any student record.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowPrimaryId).ToString()
        End Get
        Set(value As String)
            ' Writing here affects only the current user's session, even though the property is
            ' Shared and is called without an instance.
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowPrimaryId) = value
        End Set
    End Property

    Private Shared _GroupRoleStudentsShowStudentId As String = "GroupRoleStudentsShowStudentId"
    ''' <summary>
    ''' Separate key from GroupRoleStudentsShowPrimaryId; the two can hold different values in the
    ''' same session.
    ''' </summary>
    Public Shared Property GroupRoleStudentsShowStudentId() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowStudentId) Is Nothing Then
                Return String.Empty
            End If

            ' If session state is stored out of process, the value must survive serialisation; a
            ' String does, so what is read back equals what was written.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowStudentId).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowStudentId) = value
        End Set
    End Property

    Private Shared _GroupRoleStudentsShowPID As String = "GroupRoleStudentsShowPID"
    ''' <summary>
    ''' Keyed on "GroupRoleStudentsShowPID", which is distinct from the StudentId and PrimaryId keys
    ''' despite the similar names.
    ''' </summary>
    Public Shared Property GroupRoleStudentsShowPID() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowPID) Is Nothing Then
                Return String.Empty
            End If

            ' Like every getter here, this performs two session lookups, one for the null check
            ' and one for the value.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowPID).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowPID) = value
        End Set
    End Property

    Private Shared _GroupRoleStudentsShowBadgeNo As String = "GroupRoleStudentsShowBadgeNo"
    ''' <summary>
    ''' Key for the badge number display setting; the getter and setter follow the same rules as
    ''' GroupRoleId.
    ''' </summary>
    Public Shared Property GroupRoleStudentsShowBadgeNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowBadgeNo) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowBadgeNo).ToString()
        End Get
        Set(value As String)
            ' Stores the value as given; passing Nothing leaves a null entry that later reads as
            ' String.Empty.
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowBadgeNo) = value
        End Set
    End Property

    Private Shared _GroupRoleStudentsShowSSNo As String = "GroupRoleStudentsShowSSNo"
    ''' <summary>
    ''' Key for the SSNo display setting. The property only carries the setting's text and does not
    ''' read or store the number itself.
    ''' </summary>
    Public Shared Property GroupRoleStudentsShowSSNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowSSNo) Is Nothing Then
                Return String.Empty
            End If

            ' Returns the stored text, so a caller treating String.Empty as "not allowed" gets
            ' that result for users whose session never set this key.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowSSNo).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsShowSSNo) = value
        End Set
    End Property

    ' Students: Allow to modify the following data
    Private Shared _GroupRoleModifyStudentDetails As String = "GroupRoleModifyStudentDetails"
    ''' <summary>
    ''' The Modify settings from here on cover separate editable areas, each with its own key and no
    ''' link to the Students Modify setting above.
    ''' </summary>
    Public Shared Property GroupRoleModifyStudentDetails() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentDetails) Is Nothing Then
                Return String.Empty
            End If

            ' Reads only "GroupRoleModifyStudentDetails"; the Firearm and Organization modify
            ' settings must be checked on their own.
            Return System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentDetails).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentDetails) = value
        End Set
    End Property

    Private Shared _GroupRoleModifyStudentFirearm As String = "GroupRoleModifyStudentFirearm"
    ''' <summary>
    ''' Key for the firearm-data modify setting, independent of GroupRoleModifyStudentDetails.
    ''' </summary>
    Public Shared Property GroupRoleModifyStudentFirearm() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentFirearm) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentFirearm).ToString()
        End Get
        Set(value As String)
            ' Overwrites the previous value for this key in the current session only.
            System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentFirearm) = value
        End Set
    End Property

    Private Shared _GroupRoleModifyStudentOrganization As String = "GroupRoleModifyStudentOrganization"
    ''' <summary>
    ''' Keyed on "GroupRoleModifyStudentOrganization", distinct from "GroupRoleOrganization" used by
    ''' the Organization section setting.
    ''' </summary>
    Public Shared Property GroupRoleModifyStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentOrganization) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentOrganization).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleModifyStudentOrganization) = value
        End Set
    End Property

    Private Shared _GroupRoleModifyLoginPassword As String = "GroupRoleModifyLoginPassword"
    ''' <summary>
    ''' Holds the text of the login and password modify setting, not any password; the getter
    ''' returns only what a caller stored.
    ''' </summary>
    Public Shared Property GroupRoleModifyLoginPassword() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleModifyLoginPassword) Is Nothing Then
                Return String.Empty
            End If

            ' Returns String.Empty for a session that never set this key, in the same way as every
            ' other getter.
            Return System.Web.HttpContext.Current.Session(_GroupRoleModifyLoginPassword).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleModifyLoginPassword) = value
        End Set
    End Property

    Private Shared _GroupRoleAddPicture As String = "GroupRoleAddPicture"
    ''' <summary>
    ''' Key for the add-picture setting; the add and remove resource and employment settings below
    ''' each use their own key.
    ''' </summary>
    Public Shared Property GroupRoleAddPicture() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleAddPicture) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleAddPicture).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleAddPicture) = value
        End Set
    End Property

    Private Shared _GroupRoleAddSupportingResource As String = "GroupRoleAddSupportingResource"
    ''' <summary>
    ''' Add and remove for supporting resources are two separate keys, so granting one does not
    ''' grant the other.
    ''' </summary>
    Public Shared Property GroupRoleAddSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleAddSupportingResource) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleAddSupportingResource).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleAddSupportingResource) = value
        End Set
    End Property

    Private Shared _GroupRoleRemoveSupportingResource As String = "GroupRoleRemoveSupportingResource"
    ''' <summary>
    ''' Key for removing supporting resources, paired by name with GroupRoleAddSupportingResource
    ''' but not linked to it in code.
    ''' </summary>
    Public Shared Property GroupRoleRemoveSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleRemoveSupportingResource) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleRemoveSupportingResource).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleRemoveSupportingResource) = value
        End Set
    End Property

    Private Shared _GroupRoleAddEmploymentRecord As String = "GroupRoleAddEmploymentRecord"
    ''' <summary>
    ''' Key for adding employment records; removal has its own key below.
    ''' </summary>
    Public Shared Property GroupRoleAddEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleAddEmploymentRecord) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleAddEmploymentRecord).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleAddEmploymentRecord) = value
        End Set
    End Property

    Private Shared _GroupRoleRemoveEmploymentRecord As String = "GroupRoleRemoveEmploymentRecord"
    ''' <summary>
    ''' Key for removing employment records; its value is independent of
    ''' GroupRoleAddEmploymentRecord.
    ''' </summary>
    Public Shared Property GroupRoleRemoveEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleRemoveEmploymentRecord) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleRemoveEmploymentRecord).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleRemoveEmploymentRecord) = value
        End Set
    End Property

    ''' <summary>
    ''' Object-typed key field again, with no As clause, holding the text for the transcript-copy
    ''' setting under Students.
    ''' </summary>
    Private Shared _GroupRoleStudentsCopyTranscripts = "GroupRoleStudentsCopyTranscripts"
    Public Shared Property GroupRoleStudentsCopyTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleStudentsCopyTranscripts) Is Nothing Then
                Return String.Empty
            End If

            ' Returns the copy-transcripts setting text, separate from the GroupRoleTranscripts
            ' section setting further down.
            Return System.Web.HttpContext.Current.Session(_GroupRoleStudentsCopyTranscripts).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleStudentsCopyTranscripts) = value
        End Set
    End Property

    ' Resources
    Private Shared _GroupRoleResources = "GroupRoleResources"
    ''' <summary>
    ''' Section setting for Resources; its Add, Modify and Delete keys below are stored and read
    ''' independently.
    ''' </summary>
    Public Shared Property GroupRoleResources() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleResources) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleResources).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleResources) = value
        End Set
    End Property

    Private Shared _GroupRoleResourcesAdd = "GroupRoleResourcesAdd"
    ''' <summary>
    ''' Key for adding resources, distinct from GroupRoleStudentsAdd and GroupRoleCertificateAdd
    ''' despite the shared suffix.
    ''' </summary>
    Public Shared Property GroupRoleResourcesAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleResourcesAdd) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleResourcesAdd).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleResourcesAdd) = value
        End Set
    End Property

    Private Shared _GroupRoleResourcesModify = "GroupRoleResourcesModify"
    ''' <summary>
    ''' Key for modifying resources, unrelated to the GroupRoleModify* student settings.
    ''' </summary>
    Public Shared Property GroupRoleResourcesModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleResourcesModify) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleResourcesModify).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleResourcesModify) = value
        End Set
    End Property

    Private Shared _GroupRoleResourcesDelete = "GroupRoleResourcesDelete"
    ''' <summary>
    ''' Key for deleting resources; like the other action keys, it has no default beyond
    ''' String.Empty.
    ''' </summary>
    Public Shared Property GroupRoleResourcesDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleResourcesDelete) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleResourcesDelete).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleResourcesDelete) = value
        End Set
    End Property

    ' Catalogue
    Private Shared _GroupRoleCatalog = "GroupRoleCatalog"
    ''' <summary>
    ''' Section setting for Catalog; the Delete, Live, Properties and AddCatalog keys that follow
    ''' are separate session entries.
    ''' </summary>
    Public Shared Property GroupRoleCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCatalog) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCatalog).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCatalog) = value
        End Set
    End Property

    Private Shared _GroupRoleCatalogDelete = "GroupRoleCatalogDelete"
    ''' <summary>
    ''' Key for deleting from the catalogue, independent of GroupRoleCurriculumDelete and
    ''' GroupRoleCertificateDelete.
    ''' </summary>
    Public Shared Property GroupRoleCatalogDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCatalogDelete) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCatalogDelete).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCatalogDelete) = value
        End Set
    End Property

    Private Shared _GroupRoleCatalogLive = "GroupRoleCatalogLive"
    ''' <summary>
    ''' "GroupRoleCatalogLive" is its own key; lookups match the whole key, so it does not share a
    ''' value with GroupRoleLive or GroupRoleEnrollLive.
    ''' </summary>
    Public Shared Property GroupRoleCatalogLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCatalogLive) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCatalogLive).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCatalogLive) = value
        End Set
    End Property

    Private Shared _GroupRoleCatalogProperties = "GroupRoleCatalogProperties"
    ''' <summary>
    ''' Key for the catalogue properties setting.
    ''' </summary>
    Public Shared Property GroupRoleCatalogProperties() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCatalogProperties) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCatalogProperties).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCatalogProperties) = value
        End Set
    End Property

    Private Shared _GroupRoleCatalogAddCatalog = "GroupRoleCatalogAddCatalog"
    ''' <summary>
    ''' Key for adding a catalogue entry; its name repeats "Catalog", and the key text matches the
    ''' property name exactly.
    ''' </summary>
    Public Shared Property GroupRoleCatalogAddCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCatalogAddCatalog) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCatalogAddCatalog).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCatalogAddCatalog) = value
        End Set
    End Property

    ' Curriculum
    Private Shared _GroupRoleCurriculum = "GroupRoleCurriculum"
    ''' <summary>
    ''' Section setting for Curriculum; only a Delete action key is defined for it here.
    ''' </summary>
    Public Shared Property GroupRoleCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCurriculum) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCurriculum).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCurriculum) = value
        End Set
    End Property

    Private Shared _GroupRoleCurriculumDelete = "GroupRoleCurriculumDelete"
    ''' <summary>
    ''' Key for deleting curriculum items, read and written independently of GroupRoleCurriculum.
    ''' </summary>
    Public Shared Property GroupRoleCurriculumDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCurriculumDelete) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCurriculumDelete).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCurriculumDelete) = value
        End Set
    End Property

    ' Live
    Private Shared _GroupRoleLive = "GroupRoleLive"
    ''' <summary>
    ''' Section setting for Live, stored under "GroupRoleLive"; the catalogue and enrolment Live
    ''' settings use different keys.
    ''' </summary>
    Public Shared Property GroupRoleLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleLive) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleLive).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleLive) = value
        End Set
    End Property

    ' Approve
    Private Shared _GroupRoleApprove = "GroupRoleApprove"
    ''' <summary>
    ''' Section setting for Approve; GroupRoleEnrollApprove below is a separate key with its own
    ''' value.
    ''' </summary>
    Public Shared Property GroupRoleApprove() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleApprove) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleApprove).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleApprove) = value
        End Set
    End Property

    ' Certificate
    Private Shared _GroupRoleCertificate = "GroupRoleCertificate"
    ''' <summary>
    ''' Section setting for Certificate; the six certificate action keys that follow are each stored
    ''' separately.
    ''' </summary>
    Public Shared Property GroupRoleCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificate) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificate).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificate) = value
        End Set
    End Property

    Private Shared _GroupRoleCertificateAdd = "GroupRoleCertificateAdd"
    ''' <summary>
    ''' Key for adding certificates.
    ''' </summary>
    Public Shared Property GroupRoleCertificateAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificateAdd) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificateAdd).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificateAdd) = value
        End Set
    End Property

    Private Shared _GroupRoleCertificateDelete = "GroupRoleCertificateDelete"
    ''' <summary>
    ''' Single-certificate delete; bulk delete has its own key, so setting one does not set the
    ''' other.
    ''' </summary>
    Public Shared Property GroupRoleCertificateDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificateDelete) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificateDelete).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificateDelete) = value
        End Set
    End Property

    Private Shared _GroupRoleCertificateAssigned = "GroupRoleCertificateAssigned"
    ''' <summary>
    ''' Key for the assigned-certificates setting.
    ''' </summary>
    Public Shared Property GroupRoleCertificateAssigned() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificateAssigned) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificateAssigned).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificateAssigned) = value
        End Set
    End Property

    Private Shared _GroupRoleCertificateIssue = "GroupRoleCertificateIssue"
    ''' <summary>
    ''' Single-certificate issue setting; GroupRoleCertificateBulkIssue is read separately.
    ''' </summary>
    Public Shared Property GroupRoleCertificateIssue() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificateIssue) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificateIssue).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificateIssue) = value
        End Set
    End Property

    Private Shared _GroupRoleCertificateBulkIssue = "GroupRoleCertificateBulkIssue"
    ''' <summary>
    ''' Key for bulk certificate issue.
    ''' </summary>
    Public Shared Property GroupRoleCertificateBulkIssue() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificateBulkIssue) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificateBulkIssue).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificateBulkIssue) = value
        End Set
    End Property

    Private Shared _GroupRoleCertificateBulkDelete = "GroupRoleCertificateBulkDelete"
    ''' <summary>
    ''' Key for bulk certificate delete, the last of the Object-typed key fields in the certificate
    ''' group.
    ''' </summary>
    Public Shared Property GroupRoleCertificateBulkDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCertificateBulkDelete) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCertificateBulkDelete).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleCertificateBulkDelete) = value
        End Set
    End Property

    ' Student Enroll
    Private Shared _GroupRoleEnroll As String = "GroupRoleEnroll"
    ''' <summary>
    ''' Section setting for enrolment; the enrolment action keys below are declared As String and do
    ''' not depend on this value.
    ''' </summary>
    Public Shared Property GroupRoleEnroll() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnroll) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnroll).ToString()
        End Get

        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnroll) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollAdd As String = "GroupRoleEnrollAdd"
    ''' <summary>
    ''' Key for adding enrolments.
    ''' </summary>
    Public Shared Property GroupRoleEnrollAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollAdd) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollAdd).ToString()
        End Get

        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollAdd) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollRemove As String = "GroupRoleEnrollRemove"
    ''' <summary>
    ''' Key for removing enrolments, independent of GroupRoleEnrollAdd.
    ''' </summary>
    Public Shared Property GroupRoleEnrollRemove() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollRemove) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollRemove).ToString()
        End Get

        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollRemove) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollOnlineOpen As String = "GroupRoleEnrollOnlineOpen"
    ''' <summary>
    ''' "GroupRoleEnrollOnlineOpen" and "GroupRoleEnrollOnline" are distinct keys; one name being a
    ''' prefix of the other has no effect on the exact-key lookup.
    ''' </summary>
    Public Shared Property GroupRoleEnrollOnlineOpen() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollOnlineOpen) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollOnlineOpen).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollOnlineOpen) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollLiveOpen As String = "GroupRoleEnrollLiveOpen"
    ''' <summary>
    ''' Key for the live-open enrolment setting, distinct from GroupRoleEnrollLive.
    ''' </summary>
    Public Shared Property GroupRoleEnrollLiveOpen() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollLiveOpen) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollLiveOpen).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollLiveOpen) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollCurriculumOpen As String = "GroupRoleEnrollCurriculumOpen"
    ''' <summary>
    ''' Key for the curriculum-open enrolment setting, distinct from GroupRoleEnrollCurriculum.
    ''' </summary>
    Public Shared Property GroupRoleEnrollCurriculumOpen() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollCurriculumOpen) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollCurriculumOpen).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollCurriculumOpen) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollApprove As String = "GroupRoleEnrollApprove"
    ''' <summary>
    ''' Key for enrolment approval, stored apart from the GroupRoleApprove section setting.
    ''' </summary>
    Public Shared Property GroupRoleEnrollApprove() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollApprove) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollApprove).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollApprove) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollOnline As String = "GroupRoleEnrollOnline"
    ''' <summary>
    ''' Key for online enrolment; the Online, Live and Curriculum enrolment settings each hold their
    ''' own value.
    ''' </summary>
    Public Shared Property GroupRoleEnrollOnline() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollOnline) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollOnline).ToString()
        End Get

        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollOnline) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollLive As String = "GroupRoleEnrollLive"
    ''' <summary>
    ''' Key for live enrolment.
    ''' </summary>
    Public Shared Property GroupRoleEnrollLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollLive) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollLive).ToString()
        End Get

        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollLive) = value
        End Set
    End Property

    Private Shared _GroupRoleEnrollCurriculum As String = "GroupRoleEnrollCurriculum"
    ''' <summary>
    ''' Key for curriculum enrolment.
    ''' </summary>
    Public Shared Property GroupRoleEnrollCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleEnrollCurriculum) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleEnrollCurriculum).ToString()
        End Get

        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleEnrollCurriculum) = value
        End Set
    End Property

    ' Transcripts
    Private Shared _GroupRoleTranscripts As String = "GroupRoleTranscripts"
    ''' <summary>
    ''' Section setting for Transcripts; it is independent of GroupRoleStudentsCopyTranscripts.
    ''' </summary>
    Public Shared Property GroupRoleTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleTranscripts) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleTranscripts).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleTranscripts) = value
        End Set
    End Property

    ' Reports
    Private Shared _GroupRoleReports As String = "GroupRoleReports"
    ''' <summary>
    ''' Section setting for Reports, with no action keys defined in this class.
    ''' </summary>
    Public Shared Property GroupRoleReports() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleReports) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleReports).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleReports) = value
        End Set
    End Property

    ' Discuss
    Private Shared _GroupRoleDiscuss As String = "GroupRoleDiscuss"
    ''' <summary>
    ''' Section setting for Discuss.
    ''' </summary>
    Public Shared Property GroupRoleDiscuss() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleDiscuss) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleDiscuss).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleDiscuss) = value
        End Set
    End Property

    ' Setup
    Private Shared _GroupRoleSetup As String = "GroupRoleSetup"
    ''' <summary>
    ''' Section setting for Setup.
    ''' </summary>
    Public Shared Property GroupRoleSetup() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleSetup) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleSetup).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleSetup) = value
        End Set
    End Property

    ' Home
    Private Shared _GroupRoleHome As String = "GroupRoleHome"
    ''' <summary>
    ''' Section setting for Home; GroupRoleFTO, declared just below it, uses a separate key.
    ''' </summary>
    Public Shared Property GroupRoleHome() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleHome) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleHome).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleHome) = value
        End Set
    End Property

    Private Shared _GroupRoleFTO As String = "GroupRoleFTO"
    ''' <summary>
    ''' Key for the FTO setting. It follows the same rules: an unset or Nothing value reads back as
    ''' String.Empty.
    ''' </summary>
    Public Shared Property GroupRoleFTO() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleFTO) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleFTO).ToString()
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_GroupRoleFTO) = value
        End Set
    End Property

    ' Create
    Private Shared _GroupRoleCreate As String = "GroupRoleCreate"
    ''' <summary>
    ''' Section setting for Create, the last key in the class; any new setting added after it needs
    ''' its own unique key text to avoid sharing a session slot.
    ''' </summary>
    Public Shared Property GroupRoleCreate() As String
        Get
            If System.Web.HttpContext.Current.Session(_GroupRoleCreate) Is Nothing Then
                Return String.Empty
            End If

            Return System.Web.HttpContext.Current.Session(_GroupRoleCreate).ToString()
        End Get
        Set(value As String)
            ' Like every setter here, this writes only to the current session, so a value changed
            ' here is not seen by other users' sessions.
            System.Web.HttpContext.Current.Session(_GroupRoleCreate) = value
        End Set
    End Property
#End Region


End Class
