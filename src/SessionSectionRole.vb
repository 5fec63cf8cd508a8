Imports System.Web

''' <summary>
''' Holds one session slot for each permission of the signed-in user. The properties are Shared, but
''' each one reads and writes HttpContext.Current.Session, so every value belongs to the current
''' user's session and is never visible to other sessions. Every member needs a current HTTP request
''' with session state available. If it is called from a background thread or a handler without
''' session state, HttpContext.Current or its Session is Nothing and the access throws a
''' NullReferenceException.
''' </summary>
Public Class SessionSectionRole

    '*** Session variable for the Section Role
    Private Shared _SectionRoleId As String = "SectionRoleId"
    ''' <summary>
    ''' Each key string must be unique within the session, because two properties given the same
    ''' string would read and overwrite one slot. Changing a string moves the property to a new
    ''' slot. Values set under the old name, and any code reading the session by the literal name,
    ''' would then no longer match.
    ''' </summary>
    Private Shared _SectionRoleOrganization = "SectionRoleOrganization"
    ''' <summary>
    ''' Every key field in the class holds text equal to its own name without the leading
    ''' underscore, which is also the name of the property that uses it. A field written with no As
    ''' clause, like this one, is typed Object because class-level fields get no type inference, but
    ''' it still carries that same key text.
    ''' </summary>
    Private Shared _SectionRoleStudents = "SectionRoleStudents"
    Private Shared _SectionRoleStudentsAdd = "SectionRoleStudentsAdd"
    Private Shared _SectionRoleStudentsModify = "SectionRoleStudentsModify"
    Private Shared _SectionRoleStudentsDelete = "SectionRoleStudentsDelete"
    ''' <summary>
    ''' The Students keys from SectionRoleStudents to SectionRoleStudentsAssignRole are whole,
    ''' separate strings. Sharing a prefix links nothing, since each session lookup uses the full
    ''' key.
    ''' </summary>
    Private Shared _SectionRoleStudentsAssignRole = "SectionRoleStudentsAssignRole"

    ''' <summary>
    ''' These key fields carry As String, so they are typed String. The untyped fields above and
    ''' below are Object fields holding the same kind of text, and each property passes its field to
    ''' the session indexer in the same way.
    ''' </summary>
    Private Shared _SectionRoleStudentsShowPrimaryId As String = "SectionRoleStudentsShowPrimaryId"
    Private Shared _SectionRoleStudentsShowStudentId As String = "SectionRoleStudentsShowStudentId"
    Private Shared _SectionRoleStudentsShowPID As String = "SectionRoleStudentsShowPID"
    Private Shared _SectionRoleStudentsShowBadgeNo As String = "SectionRoleStudentsShowBadgeNo"
    Private Shared _SectionRoleStudentsShowSSNo As String = "SectionRoleStudentsShowSSNo"

    ''' <summary>
    ''' The nine keys from here to _SectionRoleRemoveEmploymentRecord are all different, so each
    ''' matching property owns a slot that no other property in the class touches.
    ''' </summary>
    Private Shared _SectionRoleModifyStudentDetails As String = "SectionRoleModifyStudentDetails"
    Private Shared _SectionRoleModifyStudentFirearm As String = "SectionRoleModifyStudentFirearm"
    Private Shared _SectionRoleModifyStudentOrganization As String = "SectionRoleModifyStudentOrganization"
    Private Shared _SectionRoleModifyLoginPassword As String = "SectionRoleModifyLoginPassword"
    Private Shared _SectionRoleAddPicture As String = "SectionRoleAddPicture"
    Private Shared _SectionRoleAddSupportingResource As String = "SectionRoleAddSupportingResource"
    Private Shared _SectionRoleRemoveSupportingResource As String = "SectionRoleRemoveSupportingResource"
    Private Shared _SectionRoleAddEmploymentRecord As String = "SectionRoleAddEmploymentRecord"
    Private Shared _SectionRoleRemoveEmploymentRecord As String = "SectionRoleRemoveEmploymentRecord"

    ''' <summary>
    ''' This group goes back to fields with no As clause. The Resources keys here and the catalog,
    ''' curriculum and certificate keys that follow are Object fields holding key text.
    ''' </summary>
    Private Shared _SectionRoleStudentsCopyTranscripts = "SectionRoleStudentsCopyTranscripts"
    Private Shared _SectionRoleResources = "SectionRoleResources"
    Private Shared _SectionRoleResourcesAdd = "SectionRoleResourcesAdd"
    Private Shared _SectionRoleResourcesModify = "SectionRoleResourcesModify"
    Private Shared _SectionRoleResourcesDelete = "SectionRoleResourcesDelete"
    
    ''' <summary>
    ''' The delete keys for catalog, curriculum, certificate and resources are four different
    ''' strings, so each delete property below has its own slot.
    ''' </summary>
    Private Shared _SectionRoleCatalog = "SectionRoleCatalog"
    Private Shared _SectionRoleCatalogDelete = "SectionRoleCatalogDelete"
    Private Shared _SectionRoleCatalogLive = "SectionRoleCatalogLive"
    Private Shared _SectionRoleCatalogProperties = "SectionRoleCatalogProperties"
    Private Shared _SectionRoleCatalogAddCatalog = "SectionRoleCatalogAddCatalog"
    Private Shared _SectionRoleCurriculum = "SectionRoleCurriculum"
    Private Shared _SectionRoleCurriculumDelete = "SectionRoleCurriculumDelete"
    Private Shared _SectionRoleLive = "SectionRoleLive"
    Private Shared _SectionRoleApprove = "SectionRoleApprove"
    Private Shared _SectionRoleCertificate = "SectionRoleCertificate"
    Private Shared _SectionRoleCertificateAdd = "SectionRoleCertificateAdd"
    Private Shared _SectionRoleCertificateDelete = "SectionRoleCertificateDelete"
    Private Shared _SectionRoleCertificateAssigned = "SectionRoleCertificateAssigned"
    Private Shared _SectionRoleCertificateIssue = "SectionRoleCertificateIssue"
    Private Shared _SectionRoleCertificateBulkIssue = "SectionRoleCertificateBulkIssue"
    Private Shared _SectionRoleCertificateBulkDelete = "SectionRoleCertificateBulkDelete"

    ''' <summary>
    ''' These fields are Private Shared but neither ReadOnly nor Const. Code inside this class could
    ''' reassign one and send every later read and write of that property to a different slot,
    ''' though no member shown assigns them.
    ''' </summary>
    Private Shared _SectionRoleEnroll As String = "SectionRoleEnroll"
    Private Shared _SectionRoleEnrollAdd As String = "SectionRoleEnrollAdd"
    Private Shared _SectionRoleEnrollRemove As String = "SectionRoleEnrollRemove"
    Private Shared _SectionRoleEnrollOnlineOpen As String = "SectionRoleEnrollOnlineOpen"
    Private Shared _SectionRoleEnrollLiveOpen As String = "SectionRoleEnrollLiveOpen"
    Private Shared _SectionRoleEnrollCurriculumOpen As String = "SectionRoleEnrollCurriculumOpen"
    Private Shared _SectionRoleEnrollApprove As String = "SectionRoleEnrollApprove"
    Private Shared _SectionRoleEnrollOnline As String = "SectionRoleEnrollOnline"

    ''' <summary>
    ''' _SectionRoleEnrollLive and _SectionRoleEnrollCurriculum differ from _SectionRoleLive and
    ''' _SectionRoleCurriculum by their Enroll prefix, so an Enroll property and a non-Enroll
    ''' property ending in the same word never share a slot.
    ''' </summary>
    Private Shared _SectionRoleEnrollLive As String = "SectionRoleEnrollLive"
    Private Shared _SectionRoleEnrollCurriculum As String = "SectionRoleEnrollCurriculum"
    Private Shared _SectionRoleTranscripts As String = "SectionRoleTranscripts"
    Private Shared _SectionRoleReports As String = "SectionRoleReports"
    Private Shared _SectionRoleDiscuss As String = "SectionRoleDiscuss"
    Private Shared _SectionRoleSetup As String = "SectionRoleSetup"
    Private Shared _SectionRoleHome As String = "SectionRoleHome"
    Private Shared _SectionRoleFTO As String = "SectionRoleFTO"

    ''' <summary>
    ''' _SectionRoleCreate is the last key. Adding a slot to this class means adding a field with
    ''' text no other field uses, plus a property built on the same pattern as the rest.
    ''' </summary>
    Private Shared _SectionRoleCreate As String = "SectionRoleCreate"
    ''' <summary>
    ''' SectionRoleId and every property below share one pattern. A private key string names the
    ''' session slot, the getter maps a missing slot to "", and the setter stores the value
    ''' unchanged.
    ''' </summary>
    Public Shared Property SectionRoleId() As String
        Get
            ' A key reads as empty text here if it was never set, was removed, or was lost when
            ' the session expired or was abandoned. Callers therefore cannot tell an unset
            ' permission from one set to "". A comparison against any specific non-empty value is
            ' false in all of these cases.
            If (HttpContext.Current.Session(_SectionRoleId) Is Nothing) Then
                ' An entry holding an empty String is not Nothing, so it skips this branch and
                ' reaches the Else, where ToString still yields "". Both paths give the same
                ' result for that case.
                Return ""
            Else
                ' ToString means whatever object sits under this key comes back as text. If other
                ' code stores a non-String under the same name, the getter returns that object's
                ' ToString result rather than failing.
                Return HttpContext.Current.Session(_SectionRoleId).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The value is written as given, with no check on its content. Assigning Nothing
            ' stores a null entry, which the getter turns back into "", so setting Nothing and
            ' setting "" read the same. The value lasts only as long as the session.
            HttpContext.Current.Session(_SectionRoleId) = value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the slot keyed SectionRoleOrganization. Example: after
    ''' SectionRoleOrganization = "abc" on one request, a later request in the same session reads
    ''' "abc", while another user's session still reads "".
    ''' </summary>
    Public Shared Property SectionRoleOrganization() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleOrganization) Is Nothing) Then
                Return ""
            Else
                ' Nothing is trimmed or changed on the way out. A stored " abc " comes back with
                ' its spaces and does not equal "abc".
                Return HttpContext.Current.Session(_SectionRoleOrganization).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The assignment replaces any earlier value under this key in full, with no merge or
            ' append. Setting "x" after "abc" leaves only "x".
            HttpContext.Current.Session(_SectionRoleOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' SectionRoleStudents and the Students properties after it are independent slots. Setting
    ''' SectionRoleStudents to "" leaves StudentsAdd, StudentsModify, StudentsDelete and
    ''' StudentsAssignRole as they were. Any link between an area and its actions has to be kept by
    ''' the code that sets them.
    ''' </summary>
    Public Shared Property SectionRoleStudents() As String
        Get
            ' Like each getter, this looks up HttpContext.Current afresh on every read, so a value
            ' copied into a local variable does not follow later assignments to the property.
            If (HttpContext.Current.Session(_SectionRoleStudents) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudents).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Within the same request, the new value is visible to the next read at once, because
            ' the getter reads the same session collection this line writes.
            HttpContext.Current.Session(_SectionRoleStudents) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsAdd. A value such as "0" is non-empty text, so the
    ''' getter returns "0" and a caller testing for "" sees the slot as set.
    ''' </summary>
    Public Shared Property SectionRoleStudentsAdd() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsAdd) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsModify. Code that reads
    ''' Session("SectionRoleStudentsModify") directly sees the same entry, because the key text
    ''' equals the property name.
    ''' </summary>
    Public Shared Property SectionRoleStudentsModify() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsModify) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsModify).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsModify) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsDelete. The getter returns text as stored, with
    ''' its case kept, so after a set of "Abc" it returns "Abc", not "abc".
    ''' </summary>
    Public Shared Property SectionRoleStudentsDelete() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsDelete) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsAssignRole. Because it is Shared, it is read as
    ''' SessionSectionRole.SectionRoleStudentsAssignRole with no instance, and an instance adds
    ''' nothing, since the class declares no instance fields.
    ''' </summary>
    Public Shared Property SectionRoleStudentsAssignRole() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsAssignRole) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsAssignRole).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsAssignRole) = value
        End Set
    End Property

    ''' <summary>
    ''' Each Show property keeps its own slot. Reading one never consults SectionRoleStudents or
    ''' another Show value, and each reads "" until it is set itself.
    ''' </summary>
    Public Shared Property SectionRoleStudentsShowPrimaryId() As String
        Get
            ' Example: a fresh session has no entry under SectionRoleStudentsShowPrimaryId, so
            ' this test is true and "" is returned. After a set of "1", the test is false and "1"
            ' is returned.
            If (HttpContext.Current.Session(_SectionRoleStudentsShowPrimaryId) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsShowPrimaryId).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Within this class, this is the only line that writes the
            ' SectionRoleStudentsShowPrimaryId key.
            HttpContext.Current.Session(_SectionRoleStudentsShowPrimaryId) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsShowStudentId. No length or format limit applies
    ''' here, so a value of any length is stored and read back whole.
    ''' </summary>
    Public Shared Property SectionRoleStudentsShowStudentId() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsShowStudentId) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsShowStudentId).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsShowStudentId) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsShowPID. Assigning the value already stored writes
    ''' it again and changes nothing visible through the getter.
    ''' </summary>
    Public Shared Property SectionRoleStudentsShowPID() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsShowPID) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsShowPID).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsShowPID) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsShowBadgeNo. The setter raises no event and
    ''' touches no other key, so code that already read the old value keeps it until it reads again.
    ''' </summary>
    Public Shared Property SectionRoleStudentsShowBadgeNo() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsShowBadgeNo) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsShowBadgeNo).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsShowBadgeNo) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleStudentsShowSSNo, the last of the five Show slots. Like
    ''' the other four, it reads "" in a new or expired session.
    ''' </summary>
    Public Shared Property SectionRoleStudentsShowSSNo() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleStudentsShowSSNo) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsShowSSNo).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsShowSSNo) = value
        End Set
    End Property

    ''' <summary>
    ''' The properties from here to SectionRoleRemoveEmploymentRecord are set one by one. An Add
    ''' value says nothing about the matching Remove value, which reads "" until it is set
    ''' separately.
    ''' </summary>
    Public Shared Property SectionRoleModifyStudentDetails() As String
        Get
            ' This reads the SectionRoleModifyStudentDetails key. A missing entry yields "" rather
            ' than Nothing, so callers need no null check for that case before calling String
            ' methods on the result.
            If (HttpContext.Current.Session(_SectionRoleModifyStudentDetails) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleModifyStudentDetails).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleModifyStudentDetails) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleModifyStudentFirearm. Example: after
    ''' SectionRoleModifyStudentFirearm = "abc", SectionRoleModifyStudentDetails still reads
    ''' whatever it held before, since the two keys differ.
    ''' </summary>
    Public Shared Property SectionRoleModifyStudentFirearm() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleModifyStudentFirearm) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleModifyStudentFirearm).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleModifyStudentFirearm) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleModifyStudentOrganization, which is distinct from
    ''' SectionRoleOrganization near the top. Setting either one leaves the other as it was.
    ''' </summary>
    Public Shared Property SectionRoleModifyStudentOrganization() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleModifyStudentOrganization) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleModifyStudentOrganization).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleModifyStudentOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleModifyLoginPassword. Like every property here, it offers
    ''' no way to remove the key itself, so a write of Nothing leaves a null entry in place.
    ''' </summary>
    Public Shared Property SectionRoleModifyLoginPassword() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleModifyLoginPassword) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleModifyLoginPassword).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleModifyLoginPassword) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleAddPicture. Its value lasts across requests until the
    ''' session ends or the property is set again.
    ''' </summary>
    Public Shared Property SectionRoleAddPicture() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleAddPicture) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleAddPicture).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleAddPicture) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleAddSupportingResource. It and
    ''' SectionRoleRemoveSupportingResource below can hold any mix of values, for instance "abc" and
    ''' "", because nothing links them.
    ''' </summary>
    Public Shared Property SectionRoleAddSupportingResource() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleAddSupportingResource) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleAddSupportingResource).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleAddSupportingResource) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleRemoveSupportingResource. Its getter checks only for
    ''' Nothing, so a value of one space counts as present and is returned as that space.
    ''' </summary>
    Public Shared Property SectionRoleRemoveSupportingResource() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleRemoveSupportingResource) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleRemoveSupportingResource).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleRemoveSupportingResource) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleAddEmploymentRecord. The setter takes a String, so a
    ''' number that reaches it is stored as its text, and 5 converted on the way in reads back as
    ''' "5".
    ''' </summary>
    Public Shared Property SectionRoleAddEmploymentRecord() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleAddEmploymentRecord) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleAddEmploymentRecord).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleAddEmploymentRecord) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleRemoveEmploymentRecord. Each read of it indexes the
    ''' session twice, once for the Nothing test and once for ToString.
    ''' </summary>
    Public Shared Property SectionRoleRemoveEmploymentRecord() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleRemoveEmploymentRecord) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleRemoveEmploymentRecord).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleRemoveEmploymentRecord) = value
        End Set
    End Property

    
    ''' <summary>
    ''' SectionRoleStudentsCopyTranscripts uses its own key, separate from SectionRoleTranscripts
    ''' further down. Setting one never changes the other.
    ''' </summary>
    Public Shared Property SectionRoleStudentsCopyTranscripts() As String
        Get
            ' The Nothing test here and the ToString call below both index the session by the same
            ' key. Within this request, both therefore see the one entry stored under
            ' SectionRoleStudentsCopyTranscripts.
            If (HttpContext.Current.Session(_SectionRoleStudentsCopyTranscripts) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleStudentsCopyTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleStudentsCopyTranscripts) = value
        End Set
    End Property
    ''' <summary>
    ''' Resources and its Add, Modify and Delete slots follow the same rule as the student slots:
    ''' each is read and written on its own.
    ''' </summary>
    Public Shared Property SectionRoleResources() As String
        Get
            ' This reads the SectionRoleResources key. In a session that has just started, none of
            ' the four Resources slots has an entry, so all four read "" until each is set.
            If (HttpContext.Current.Session(_SectionRoleResources) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleResources).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleResources) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleResourcesAdd. A write here lands only in the caller's own
    ''' session, because HttpContext.Current refers to the request being served.
    ''' </summary>
    Public Shared Property SectionRoleResourcesAdd() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleResourcesAdd) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleResourcesAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleResourcesAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleResourcesModify. Example: set "abc", then "", then read.
    ''' The entry is now the empty String rather than Nothing, so the Else branch runs and returns
    ''' "".
    ''' </summary>
    Public Shared Property SectionRoleResourcesModify() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleResourcesModify) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleResourcesModify).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleResourcesModify) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleResourcesDelete. It is separate from the Students,
    ''' Catalog, Curriculum and Certificate delete slots, each of which has its own key text.
    ''' </summary>
    Public Shared Property SectionRoleResourcesDelete() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleResourcesDelete) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleResourcesDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleResourcesDelete) = value
        End Set
    End Property

    ''' <summary>
    ''' SectionRoleCatalogLive and SectionRoleLive are different keys. Code that sets one and reads
    ''' the other gets "" for the unset slot.
    ''' </summary>
    Public Shared Property SectionRoleCatalog() As String
        Get
            ' This reads the SectionRoleCatalog key. The catalog action slots below, Delete, Live,
            ' Properties and AddCatalog, are each looked up by their own full key.
            If (HttpContext.Current.Session(_SectionRoleCatalog) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCatalog).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCatalog) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCatalogDelete. Its value survives page changes within the
    ''' session, so a value set on one page is what later pages read.
    ''' </summary>
    Public Shared Property SectionRoleCatalogDelete() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCatalogDelete) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCatalogDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCatalogDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCatalogLive. The getter returns its value even when
    ''' SectionRoleCatalog reads "", because no check against that slot is made.
    ''' </summary>
    Public Shared Property SectionRoleCatalogLive() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCatalogLive) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCatalogLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCatalogLive) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCatalogProperties. Reading it has no side effect: a
    ''' missing entry reports as "", but no entry is created for it.
    ''' </summary>
    Public Shared Property SectionRoleCatalogProperties() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCatalogProperties) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCatalogProperties).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCatalogProperties) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCatalogAddCatalog. Its value is whatever was last assigned
    ''' in this session, whichever page assigned it, since all pages go through the one Shared
    ''' property.
    ''' </summary>
    Public Shared Property SectionRoleCatalogAddCatalog() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCatalogAddCatalog) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCatalogAddCatalog).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCatalogAddCatalog) = value
        End Set
    End Property
    ''' <summary>
    ''' SectionRoleCurriculum and SectionRoleCurriculumDelete are separate slots. Clearing the first
    ''' leaves the second holding its last value.
    ''' </summary>
    Public Shared Property SectionRoleCurriculum() As String
        Get
            ' This reads the SectionRoleCurriculum key. For example, setting "abc" and then
            ' reading gives "abc", while a read before any set gives "" from the If branch.
            If (HttpContext.Current.Session(_SectionRoleCurriculum) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCurriculum).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCurriculum) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCurriculumDelete, which is separate from both
    ''' SectionRoleCatalogDelete and SectionRoleCertificateDelete.
    ''' </summary>
    Public Shared Property SectionRoleCurriculumDelete() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCurriculumDelete) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCurriculumDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCurriculumDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleLive. Its reads are independent of SectionRoleEnrollLive
    ''' and SectionRoleEnrollLiveOpen, which have their own keys.
    ''' </summary>
    Public Shared Property SectionRoleLive() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleLive) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleLive) = value
        End Set
    End Property
    ''' <summary>
    ''' SectionRoleApprove is a different key from SectionRoleEnrollApprove below. The two are never
    ''' kept in step by this class.
    ''' </summary>
    Public Shared Property SectionRoleApprove() As String
        Get
            ' This reads the SectionRoleApprove key. A value set during one request is kept for
            ' later requests in the same session, and a new session starts over with "".
            If (HttpContext.Current.Session(_SectionRoleApprove) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleApprove).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleApprove) = value
        End Set
    End Property
    ''' <summary>
    ''' The certificate slots are independent. Issue and BulkIssue, and Delete and BulkDelete, are
    ''' separate keys, so setting the single form leaves the bulk form unchanged.
    ''' </summary>
    Public Shared Property SectionRoleCertificate() As String
        Get
            ' This reads the SectionRoleCertificate key. The six certificate action slots below
            ' each read "" until they are set themselves, whatever this one holds.
            If (HttpContext.Current.Session(_SectionRoleCertificate) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificate).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificate) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCertificateAdd. Setting it twice keeps only the second
    ''' value.
    ''' </summary>
    Public Shared Property SectionRoleCertificateAdd() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCertificateAdd) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificateAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificateAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCertificateDelete. Each read goes back to the session, so
    ''' within one request, a set between two reads changes what the second read returns.
    ''' </summary>
    Public Shared Property SectionRoleCertificateDelete() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCertificateDelete) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificateDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificateDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCertificateAssigned. Whitespace is kept, so "abc " and
    ''' "abc" read back as different values.
    ''' </summary>
    Public Shared Property SectionRoleCertificateAssigned() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCertificateAssigned) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificateAssigned).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificateAssigned) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCertificateIssue. Example: a session that set "abc" here
    ''' and nothing on BulkIssue reads "abc" here and "" there.
    ''' </summary>
    Public Shared Property SectionRoleCertificateIssue() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCertificateIssue) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificateIssue).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificateIssue) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCertificateBulkIssue. Within this class, only its own
    ''' setter writes it.
    ''' </summary>
    Public Shared Property SectionRoleCertificateBulkIssue() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCertificateBulkIssue) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificateBulkIssue).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificateBulkIssue) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleCertificateBulkDelete. Its value is a String, which is
    ''' serializable, so it can be kept whether session state is held in process or out of process.
    ''' </summary>
    Public Shared Property SectionRoleCertificateBulkDelete() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleCertificateBulkDelete) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCertificateBulkDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleCertificateBulkDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' SectionRoleEnroll and the Enroll properties after it each have their own key. For example,
    ''' EnrollOnlineOpen and EnrollOnline are separate slots, as are EnrollLiveOpen and EnrollLive.
    ''' </summary>
    Public Shared Property SectionRoleEnroll() As String
        Get
            ' This reads the SectionRoleEnroll key. None of the nine Enroll action slots below is
            ' checked against it, so any of them may hold a value while this reads "".
            If (HttpContext.Current.Session(_SectionRoleEnroll) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnroll).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnroll) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollAdd. It pairs by name with SectionRoleEnrollRemove,
    ''' yet setting Add to "abc" leaves Remove reading as before.
    ''' </summary>
    Public Shared Property SectionRoleEnrollAdd() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollAdd) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollRemove. A String stored here comes back from
    ''' ToString as the same characters.
    ''' </summary>
    Public Shared Property SectionRoleEnrollRemove() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollRemove) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollRemove).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollRemove) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollOnlineOpen. Lookups match the full key, so a lookup
    ''' for SectionRoleEnrollOnline does not reach this entry, even though that text is its prefix.
    ''' </summary>
    Public Shared Property SectionRoleEnrollOnlineOpen() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollOnlineOpen) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollOnlineOpen).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollOnlineOpen) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollLiveOpen. Example: after setting "abc" here,
    ''' SectionRoleEnrollLive, SectionRoleLive and SectionRoleCatalogLive each still read whatever
    ''' they held.
    ''' </summary>
    Public Shared Property SectionRoleEnrollLiveOpen() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollLiveOpen) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollLiveOpen).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollLiveOpen) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollCurriculumOpen. It outlives the page that set it and
    ''' goes away only when the session ends or is cleared; a new value replaces it.
    ''' </summary>
    Public Shared Property SectionRoleEnrollCurriculumOpen() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollCurriculumOpen) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollCurriculumOpen).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollCurriculumOpen) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollApprove. Within this class, only this property's
    ''' setter writes it.
    ''' </summary>
    Public Shared Property SectionRoleEnrollApprove() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollApprove) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollApprove).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollApprove) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollOnline. Before any set in a session it reads "",
    ''' whether or not SectionRoleEnrollOnlineOpen holds a value.
    ''' </summary>
    Public Shared Property SectionRoleEnrollOnline() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollOnline) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollOnline).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollOnline) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollLive. Both its getter and its setter reach the
    ''' session through HttpContext.Current, so both need the same request context as every other
    ''' member.
    ''' </summary>
    Public Shared Property SectionRoleEnrollLive() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollLive) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollLive) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleEnrollCurriculum. It is separate from
    ''' SectionRoleCurriculum and SectionRoleEnrollCurriculumOpen, and each of the three is set on
    ''' its own.
    ''' </summary>
    Public Shared Property SectionRoleEnrollCurriculum() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleEnrollCurriculum) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleEnrollCurriculum).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleEnrollCurriculum) = value
        End Set
    End Property
    ''' <summary>
    ''' SectionRoleTranscripts is separate from SectionRoleStudentsCopyTranscripts above. Each reads
    ''' "" until set.
    ''' </summary>
    Public Shared Property SectionRoleTranscripts() As String
        Get
            ' This reads the SectionRoleTranscripts key. A read before any set, or in a new
            ' session after the old one ended, gives "" from this branch.
            If (HttpContext.Current.Session(_SectionRoleTranscripts) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleTranscripts) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleReports. Example: SectionRoleReports = "abc" followed by a
    ''' read in the same request returns "abc" at once, with no save step in between.
    ''' </summary>
    Public Shared Property SectionRoleReports() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleReports) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleReports).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleReports) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleDiscuss. Its only default is "", and nothing in this class
    ''' fills it in when a session starts.
    ''' </summary>
    Public Shared Property SectionRoleDiscuss() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleDiscuss) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleDiscuss).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleDiscuss) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleSetup. The value is opaque text to this class, which
    ''' neither parses it nor compares it with anything.
    ''' </summary>
    Public Shared Property SectionRoleSetup() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleSetup) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleSetup).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleSetup) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleHome. If other code stores the Integer 5 under the key
    ''' text SectionRoleHome, this getter returns "5".
    ''' </summary>
    Public Shared Property SectionRoleHome() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleHome) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleHome).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleHome) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the slot keyed SectionRoleFTO. Writing it does not touch SectionRoleCreate or any
    ''' other slot, so the properties can be set in any order.
    ''' </summary>
    Public Shared Property SectionRoleFTO() As String
        Get
            If (HttpContext.Current.Session(_SectionRoleFTO) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleFTO).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_SectionRoleFTO) = value
        End Set
    End Property

    ''' <summary>
    ''' Each value stays in the session until it is set again or the session ends. This class has no
    ''' member that clears all slots together, so resetting permissions means setting every
    ''' property, or clearing the session itself.
    ''' </summary>
    Public Shared Property SectionRoleCreate() As String
        Get
            ' This reads the SectionRoleCreate key, the last slot in the class. A session that
            ' never set it reads "" here, even when every other slot holds a value.
            If (HttpContext.Current.Session(_SectionRoleCreate) Is Nothing) Then
                Return ""
            Else
                Return HttpContext.Current.Session(_SectionRoleCreate).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' After Session.Clear removes every entry, this one included, the next read in that
            ' request finds Nothing and returns "", and so do all the other properties.
            HttpContext.Current.Session(_SectionRoleCreate) = value
        End Set
    End Property
End Class
