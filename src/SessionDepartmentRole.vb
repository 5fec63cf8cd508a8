''' <summary>
''' Keeps a set of per-user text values in ASP.NET session state and exposes them as Shared
''' properties, one property for each named entry. Each private Shared field holds only a session
''' key, and its property reads and writes HttpContext.Current.Session under that key. The class
''' members are Shared, but the values they reach belong to the current user's session. Getters turn
''' a missing entry into String.Empty and otherwise return the stored object's ToString, so callers
''' never get Nothing. The properties share no state except the session, can be called in any order,
''' and need a request whose session state is available.
''' </summary>
Public Class SessionDepartmentRole

#Region "Department Role"

    ''' <summary>
    ''' Holds the session key name, not the user's value. The key text equals the property name, so
    ''' Session("DeptRoleId") in other code reaches the same entry. The field is Shared and
    ''' writable, so reassigning it would move every user's reads and writes to another key at once.
    ''' </summary>
    Private Shared _DeptRoleId As String = "DeptRoleId"
    ''' <summary>
    ''' Each call goes straight to the current user's session. Two users reading DeptRoleId at the
    ''' same moment each see their own value, because the class caches nothing.
    ''' </summary>
    Public Shared Property DeptRoleId() As String
        Get
            ' The Nothing test must come before ToString, which would throw on a missing entry.
            ' HttpContext.Current is Nothing outside a request, and Session is Nothing before
            ' session state is acquired for the request, so calls from those places throw here.
            If System.Web.HttpContext.Current.Session(_DeptRoleId) Is Nothing Then
                ' An unset entry reads as String.Empty rather than Nothing, so callers can compare
                ' or concatenate without a null check. As a result, "never set" and "set to blank"
                ' look the same.
                Return String.Empty
            Else
                ' ToString also handles entries that other code stored under this key as
                ' non-string objects. For example, an Integer 5 stored there reads back as "5".
                Return System.Web.HttpContext.Current.Session(_DeptRoleId).ToString
            End If
        End Get
        Set(value As String)
            ' Stores the value as given, with no trimming or checks. Assigning Nothing stores a
            ' null entry, which the getter then reports as String.Empty, so it acts as a reset.
            ' Otherwise the value stays until it is overwritten or the session ends.
            System.Web.HttpContext.Current.Session(_DeptRoleId) = value
        End Set
    End Property

    ''' <summary>
    ''' Uses its own key, separate from _DeptRoleId, so the two values change independently: writing
    ''' DeptRoleId leaves this entry untouched, and the reverse holds too.
    ''' </summary>
    Private Shared _DeptRoleOrganization As String = "DeptRoleOrganization"
    ''' <summary>
    ''' Returns String.Empty in a fresh session until something assigns it. A test such as
    ''' DeptRoleOrganization = "" is therefore True both before any assignment and after an empty
    ''' string is assigned.
    ''' </summary>
    Public Shared Property DeptRoleOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleOrganization).ToString
            End If
        End Get
        Set(value As String)
            ' The write goes to the session of the request being served, so setting this during
            ' one user's request does not change another user's value.
            System.Web.HttpContext.Current.Session(_DeptRoleOrganization) = value
        End Set
    End Property

    '-------------------------------------DeptRoleStudent------------------------------------------------------------------------------
    Private Shared _DeptRoleStudents As String = "DeptRoleStudents"
    ''' <summary>
    ''' First of a run of five entries: this one and the Add, Modify, Delete and AssignRole entries
    ''' after it. Each is stored separately, so setting this one fills in none of the others, and
    ''' callers must set each one they need.
    ''' </summary>
    Public Shared Property DeptRoleStudents() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudents) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudents).ToString
            End If
        End Get
        Set(value As String)
            ' No normalisation happens on the way in or out. Later reads return exactly the text
            ' assigned here, including any case or spacing the caller used.
            System.Web.HttpContext.Current.Session(_DeptRoleStudents) = value
        End Set
    End Property
    ''' <summary>
    ''' The key text equals the property name, as it does for every key in this class except the one
    ''' behind DeptRoleModifyStudentFirearm.
    ''' </summary>
    Private Shared _DeptRoleStudentsAdd As String = "DeptRoleStudentsAdd"
    ''' <summary>
    ''' Reads and writes only the DeptRoleStudentsAdd entry. Its value affects the other Students
    ''' entries only if calling code compares them.
    ''' </summary>
    Public Shared Property DeptRoleStudentsAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsAdd).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' The field is Private, so only code inside this class can change the key. Outside code
    ''' reaches the entry through the property or by writing the same key text itself.
    ''' </summary>
    Private Shared _DeptRoleStudentsModify As String = "DeptRoleStudentsModify"
    ''' <summary>
    ''' Example: after DeptRoleStudentsModify = "X", a later request in the same session reads "X",
    ''' while a request in a new session reads String.Empty.
    ''' </summary>
    Public Shared Property DeptRoleStudentsModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsModify) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsModify).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsModify) = value
        End Set
    End Property
    Private Shared _DeptRoleStudentsDelete As String = "DeptRoleStudentsDelete"
    ''' <summary>
    ''' Each get reads the session twice, once for the Nothing test and once for ToString. The
    ''' If/Else ensures a missing entry is never passed to ToString.
    ''' </summary>
    Public Shared Property DeptRoleStudentsDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsDelete).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' Last entry of the first Students run. It is read and written the same way, and nothing in
    ''' this class ties its value to the others.
    ''' </summary>
    Private Shared _DeptRoleStudentsAssignRole As String = "DeptRoleStudentsAssignRole"
    Public Shared Property DeptRoleStudentsAssignRole() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsAssignRole) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsAssignRole).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsAssignRole) = value
        End Set
    End Property

    '------StudentsField Visibility-----
    Private Shared _DeptRoleStudentsShowPrimaryId As String = "DeptRoleStudentsShowPrimaryId"
    ''' <summary>
    ''' Starts a group of five Show entries: PrimaryId, StudentId, PID, BadgeNo and SSNo. They are
    ''' independent session strings, with no default beyond String.Empty and no shared format
    ''' imposed by the class.
    ''' </summary>
    Public Shared Property DeptRoleStudentsShowPrimaryId() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowPrimaryId) Is Nothing Then
                Return String.Empty
            Else
                ' Returns the stored text unchanged; any meaning of the value is left to the code
                ' that reads it.
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowPrimaryId).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowPrimaryId) = value
        End Set
    End Property
    Private Shared _DeptRoleStudentsShowStudentId As String = "DeptRoleStudentsShowStudentId"
    ''' <summary>
    ''' The key DeptRoleStudentsShowStudentId differs from the PrimaryId and PID keys, so each can
    ''' be set without affecting the others.
    ''' </summary>
    Public Shared Property DeptRoleStudentsShowStudentId() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowStudentId) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowStudentId).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowStudentId) = value
        End Set
    End Property
    ''' <summary>
    ''' PID appears exactly like this in the field, key and property names. The key text, not the
    ''' property name, decides which session entry is used, so the key must change with care if
    ''' renamed.
    ''' </summary>
    Private Shared _DeptRoleStudentsShowPID As String = "DeptRoleStudentsShowPID"
    Public Shared Property DeptRoleStudentsShowPID() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowPID) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowPID).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowPID) = value
        End Set
    End Property
    ''' <summary>
    ''' Renaming the property alone keeps stored values reachable, because the session entry follows
    ''' this field's text. Changing the field's text instead leaves values already saved under the
    ''' old key unreachable through this property for live sessions.
    ''' </summary>
    Private Shared _DeptRoleStudentsShowBadgeNo As String = "DeptRoleStudentsShowBadgeNo"
    Public Shared Property DeptRoleStudentsShowBadgeNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowBadgeNo) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowBadgeNo).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowBadgeNo) = value
        End Set
    End Property
    Private Shared _DeptRoleStudentsShowSSNo As String = "DeptRoleStudentsShowSSNo"
    ''' <summary>
    ''' Values last only as long as the session. After a timeout or Session.Abandon, a new session
    ''' starts with this entry unset, so it reads as String.Empty.
    ''' </summary>
    Public Shared Property DeptRoleStudentsShowSSNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowSSNo) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowSSNo).ToString
            End If
        End Get
        Set(value As String)
            ' Setting String.Empty and setting Nothing give the same later read, String.Empty,
            ' even though the first stores an empty string and the second a null entry.
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsShowSSNo) = value
        End Set
    End Property
    '-----------------------------------------------------------------------------

    ' -------------------------------------ModifyStudent---------------------------------------------------------------------
    Private Shared _DeptRoleModifyStudentDetails As String = "DeptRoleModifyStudentDetails"
    ''' <summary>
    ''' Starts a block of entries whose keys begin with DeptRoleModify, DeptRoleAdd or
    ''' DeptRoleRemove. Each is its own session entry, read and written in the same way.
    ''' </summary>
    Public Shared Property DeptRoleModifyStudentDetails() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentDetails) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentDetails).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentDetails) = value
        End Set
    End Property
    ''' <summary>
    ''' The key text ends with a space, so it differs from the property name. Code that reads
    ''' Session("DeptRoleModifyStudentFirearm") without the space looks up a different entry and
    ''' gets Nothing.
    ''' </summary>
    Private Shared _DeptRoleModifyStudentFirearm As String = "DeptRoleModifyStudentFirearm "
    ''' <summary>
    ''' The getter and setter agree on the spaced key because both use the field. Any key written
    ''' out by hand must include the trailing space to reach the same entry.
    ''' </summary>
    Public Shared Property DeptRoleModifyStudentFirearm() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentFirearm) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentFirearm).ToString
            End If
        End Get
        Set(value As String)
            ' The entry written here is the spaced key, which is a separate session slot from any
            ' entry named without the space.
            System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentFirearm) = value
        End Set
    End Property
    Private Shared _DeptRoleModifyStudentOrganization As String = "DeptRoleModifyStudentOrganization"
    ''' <summary>
    ''' Independent of DeptRoleOrganization above: the two keys differ, so setting one leaves the
    ''' other as it was.
    ''' </summary>
    Public Shared Property DeptRoleModifyStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentOrganization).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleModifyStudentOrganization) = value
        End Set
    End Property
    Private Shared _DeptRoleModifyLoginPassword As String = "DeptRoleModifyLoginPassword"
    ''' <summary>
    ''' Stored and returned as plain text, with no transformation in either direction.
    ''' </summary>
    Public Shared Property DeptRoleModifyLoginPassword() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleModifyLoginPassword) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleModifyLoginPassword).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleModifyLoginPassword) = value
        End Set
    End Property


    Private Shared _DeptRoleAddPicture As String = "DeptRoleAddPicture"
    ''' <summary>
    ''' Reads and writes session state directly on each access. Because nothing is cached, a value
    ''' set earlier in a request is visible to a later read in the same request.
    ''' </summary>
    Public Shared Property DeptRoleAddPicture() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleAddPicture) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleAddPicture).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleAddPicture) = value
        End Set
    End Property

    Private Shared _DeptRoleAddSupportingResource As String = "DeptRoleAddSupportingResource"
    ''' <summary>
    ''' This entry and the three after it form Add/Remove pairs. The pairs are separate entries, so
    ''' setting an Add value does not set its Remove counterpart.
    ''' </summary>
    Public Shared Property DeptRoleAddSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleAddSupportingResource) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleAddSupportingResource).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleAddSupportingResource) = value
        End Set
    End Property

    Private Shared _DeptRoleRemoveSupportingResource As String = "DeptRoleRemoveSupportingResource"
    ''' <summary>
    ''' Removing the entry from the session, for example with Session.Remove and this key, makes the
    ''' getter return String.Empty, as in a fresh session.
    ''' </summary>
    Public Shared Property DeptRoleRemoveSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleRemoveSupportingResource) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleRemoveSupportingResource).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleRemoveSupportingResource) = value
        End Set
    End Property

    Private Shared _DeptRoleAddEmploymentRecord As String = "DeptRoleAddEmploymentRecord"
    ''' <summary>
    ''' When session state is kept out of process, each value is serialized with the session.
    ''' Strings serialize in every session mode, so these entries need nothing extra.
    ''' </summary>
    Public Shared Property DeptRoleAddEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleAddEmploymentRecord) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleAddEmploymentRecord).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleAddEmploymentRecord) = value
        End Set
    End Property

    Private Shared _DeptRoleRemoveEmploymentRecord As String = "DeptRoleRemoveEmploymentRecord"
    ''' <summary>
    ''' Calling the getter does not create the entry; only the setter adds it. Reading a property
    ''' many times therefore leaves the session unchanged.
    ''' </summary>
    Public Shared Property DeptRoleRemoveEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleRemoveEmploymentRecord) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleRemoveEmploymentRecord).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleRemoveEmploymentRecord) = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------------------------
    ' ------------------------------------- CopyTranscripts ----------------------------------------------------------------------
    Private Shared _DeptRoleStudentsCopyTranscripts As String = "DeptRoleStudentsCopyTranscripts"
    ''' <summary>
    ''' The key begins with DeptRoleStudents but is declared apart from the Students block.
    ''' Placement in the file has no effect, since each property uses only its own key.
    ''' </summary>
    Public Shared Property DeptRoleStudentsCopyTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleStudentsCopyTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleStudentsCopyTranscripts).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleStudentsCopyTranscripts) = value
        End Set
    End Property
    ' ----------------------------------------------------------------------------------------------------------------------

    '-------------------------------------DeptRoleResources------------------------------------------------------------------------------
    Private Shared _DeptRoleResources As String = "DeptRoleResources"
    ''' <summary>
    ''' First of four Resources entries: the base entry plus Add, Modify and Delete, each in its own
    ''' session slot.
    ''' </summary>
    Public Shared Property DeptRoleResources() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleResources) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleResources).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleResources) = value
        End Set
    End Property
    Private Shared _DeptRoleResourcesAdd As String = "DeptRoleResourcesAdd"
    ''' <summary>
    ''' The key DeptRoleResourcesAdd differs from DeptRoleStudentsAdd and DeptRoleCertificateAdd, so
    ''' same-named actions in different groups do not overwrite one another.
    ''' </summary>
    Public Shared Property DeptRoleResourcesAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleResourcesAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleResourcesAdd).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleResourcesAdd) = value
        End Set
    End Property
    Private Shared _DeptRoleResourcesModify As String = "DeptRoleResourcesModify"
    ''' <summary>
    ''' The test is against Nothing rather than an empty string. An entry that explicitly holds ""
    ''' takes the ToString path and still returns "".
    ''' </summary>
    Public Shared Property DeptRoleResourcesModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleResourcesModify) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleResourcesModify).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleResourcesModify) = value
        End Set
    End Property
    Private Shared _DeptRoleResourcesDelete As String = "DeptRoleResourcesDelete"
    ''' <summary>
    ''' Callers that need a default other than empty must apply it themselves, for example by
    ''' checking for "" after the read and substituting their own value.
    ''' </summary>
    Public Shared Property DeptRoleResourcesDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleResourcesDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleResourcesDelete).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleResourcesDelete) = value
        End Set
    End Property
    '----------------------------------------------------------------------------------------------------------------------

    '-------------------------------------DeptRoleCatalog------------------------------------------------------------------------------
    Private Shared _DeptRoleCatalog As String = "DeptRoleCatalog"
    ''' <summary>
    ''' First of five Catalog entries: the base entry plus Delete, Live, Properties and AddCatalog.
    ''' </summary>
    Public Shared Property DeptRoleCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCatalog) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCatalog).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCatalog) = value
        End Set
    End Property
    Private Shared _DeptRoleCatalogDelete As String = "DeptRoleCatalogDelete"
    Public Shared Property DeptRoleCatalogDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCatalogDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCatalogDelete).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCatalogDelete) = value
        End Set
    End Property
    Private Shared _DeptRoleCatalogLive As String = "DeptRoleCatalogLive"
    ''' <summary>
    ''' DeptRoleCatalogLive and DeptRoleLive further down are different keys, so each keeps its own
    ''' value.
    ''' </summary>
    Public Shared Property DeptRoleCatalogLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCatalogLive) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCatalogLive).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCatalogLive) = value
        End Set
    End Property
    Private Shared _DeptRoleCatalogProperties As String = "DeptRoleCatalogProperties"
    ''' <summary>
    ''' Typed as String on both sides, so numbers or flags travel as text. Assigning "1" reads back
    ''' as "1", and parsing it is up to the caller.
    ''' </summary>
    Public Shared Property DeptRoleCatalogProperties() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCatalogProperties) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCatalogProperties).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCatalogProperties) = value
        End Set
    End Property
    ''' <summary>
    ''' The key repeats Catalog, as DeptRoleCatalogAddCatalog. It must be written exactly this way,
    ''' since the key text alone selects the entry.
    ''' </summary>
    Private Shared _DeptRoleCatalogAddCatalog As String = "DeptRoleCatalogAddCatalog"
    Public Shared Property DeptRoleCatalogAddCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCatalogAddCatalog) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCatalogAddCatalog).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCatalogAddCatalog) = value
        End Set
    End Property

    '----------------------------------------------------------------------------------------------------------------------
    
    '-------------------------------------DeptRoleCurriculum & Live------------------------------------------------------------------------------
    Private Shared _DeptRoleCurriculum As String = "DeptRoleCurriculum"
    ''' <summary>
    ''' First of the Curriculum &amp; Live block: Curriculum, CurriculumDelete, Live and Approve,
    ''' each a separate session string.
    ''' </summary>
    Public Shared Property DeptRoleCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCurriculum) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCurriculum).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCurriculum) = value
        End Set
    End Property
    Private Shared _DeptRoleCurriculumDelete As String = "DeptRoleCurriculumDelete"
    Public Shared Property DeptRoleCurriculumDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCurriculumDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCurriculumDelete).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCurriculumDelete) = value
        End Set
    End Property
    Private Shared _DeptRoleLive As String = "DeptRoleLive"
    ''' <summary>
    ''' DeptRoleLive shares no key with DeptRoleCatalogLive or DeptRoleEnrollLive, so reading this
    ''' one returns neither of those values.
    ''' </summary>
    Public Shared Property DeptRoleLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleLive) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleLive).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleLive) = value
        End Set
    End Property
    Private Shared _DeptRoleApprove As String = "DeptRoleApprove"
    ''' <summary>
    ''' DeptRoleApprove and DeptRoleEnrollApprove are different entries, so one may hold text while
    ''' the other reads String.Empty.
    ''' </summary>
    Public Shared Property DeptRoleApprove() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleApprove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleApprove).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleApprove) = value
        End Set
    End Property

    '--------------------------------------------------------------------------------------------------------------------------------
    '-------------------------------------DeptRoleCertificate------------------------------------------------------------------------------
    Private Shared _DeptRoleCertificate As String = "DeptRoleCertificate"
    ''' <summary>
    ''' The Certificate block holds seven entries: the base entry plus Add, Delete, Assigned, Issue,
    ''' BulkIssue and BulkDelete.
    ''' </summary>
    Public Shared Property DeptRoleCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificate).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificate) = value
        End Set
    End Property
    Private Shared _DeptRoleCertificateAdd As String = "DeptRoleCertificateAdd"
    ''' <summary>
    ''' As with every setter here, the write is unconditional: assigning the value already stored
    ''' rewrites the same entry without error.
    ''' </summary>
    Public Shared Property DeptRoleCertificateAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificateAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificateAdd).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificateAdd) = value
        End Set
    End Property
    Private Shared _DeptRoleCertificateDelete As String = "DeptRoleCertificateDelete"
    Public Shared Property DeptRoleCertificateDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificateDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificateDelete).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificateDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' The key is DeptRoleCertificateAssigned. Other code that touches the entry directly must use
    ''' this exact spelling.
    ''' </summary>
    Private Shared _DeptRoleCertificateAssigned As String = "DeptRoleCertificateAssigned"
    Public Shared Property DeptRoleCertificateAssigned() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificateAssigned) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificateAssigned).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificateAssigned) = value
        End Set
    End Property
    Private Shared _DeptRoleCertificateIssue As String = "DeptRoleCertificateIssue"
    Public Shared Property DeptRoleCertificateIssue() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificateIssue) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificateIssue).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificateIssue) = value
        End Set
    End Property
    Private Shared _DeptRoleCertificateBulkIssue As String = "DeptRoleCertificateBulkIssue"
    ''' <summary>
    ''' Issue and BulkIssue are separate keys, and the Bulk entry is not derived from the single
    ''' one, so both must be set if both are needed.
    ''' </summary>
    Public Shared Property DeptRoleCertificateBulkIssue() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificateBulkIssue) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificateBulkIssue).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificateBulkIssue) = value
        End Set
    End Property
    Private Shared _DeptRoleCertificateBulkDelete As String = "DeptRoleCertificateBulkDelete"
    ''' <summary>
    ''' BulkDelete and Delete are likewise independent entries, with no link between them in this
    ''' class.
    ''' </summary>
    Public Shared Property DeptRoleCertificateBulkDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCertificateBulkDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCertificateBulkDelete).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleCertificateBulkDelete) = value
        End Set
    End Property
    '---------------------------------'Enroll----------------------------------------------------------------------------------------
    Private Shared _DeptRoleEnroll As String = "DeptRoleEnroll"
    ''' <summary>
    ''' The Enroll block holds ten entries: the base entry, Add, Remove, three entries ending in
    ''' Open, Approve, and Online, Live and Curriculum.
    ''' </summary>
    Public Shared Property DeptRoleEnroll() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnroll) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnroll).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnroll) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollAdd As String = "DeptRoleEnrollAdd"
    Public Shared Property DeptRoleEnrollAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollAdd).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollAdd) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollRemove As String = "DeptRoleEnrollRemove"
    Public Shared Property DeptRoleEnrollRemove() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollRemove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollRemove).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollRemove) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollOnlineOpen As String = "DeptRoleEnrollOnlineOpen"
    ''' <summary>
    ''' DeptRoleEnrollOnlineOpen and DeptRoleEnrollOnline are different keys, as are the
    ''' LiveOpen/Live and CurriculumOpen/Curriculum pairs. The Open suffix makes each a separate
    ''' entry with a separate value.
    ''' </summary>
    Public Shared Property DeptRoleEnrollOnlineOpen() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollOnlineOpen) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollOnlineOpen).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollOnlineOpen) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollLiveOpen As String = "DeptRoleEnrollLiveOpen"
    Public Shared Property DeptRoleEnrollLiveOpen() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollLiveOpen) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollLiveOpen).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollLiveOpen) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollCurriculumOpen As String = "DeptRoleEnrollCurriculumOpen"
    Public Shared Property DeptRoleEnrollCurriculumOpen() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollCurriculumOpen) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollCurriculumOpen).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollCurriculumOpen) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollApprove As String = "DeptRoleEnrollApprove"
    ''' <summary>
    ''' Read and written only under its own key, so setting the Open or Online entries around it has
    ''' no effect here.
    ''' </summary>
    Public Shared Property DeptRoleEnrollApprove() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollApprove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollApprove).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollApprove) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollOnline As String = "DeptRoleEnrollOnline"
    Public Shared Property DeptRoleEnrollOnline() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollOnline) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollOnline).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollOnline) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollLive As String = "DeptRoleEnrollLive"
    Public Shared Property DeptRoleEnrollLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollLive) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollLive).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollLive) = value
        End Set
    End Property
    Private Shared _DeptRoleEnrollCurriculum As String = "DeptRoleEnrollCurriculum"
    Public Shared Property DeptRoleEnrollCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleEnrollCurriculum) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleEnrollCurriculum).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleEnrollCurriculum) = value
        End Set
    End Property

    '--------------------------------------------------------------------------------------------------------------------------------

    '----------------------------------DeptRoleTranscripts-------------------------------------------------------------------------
    Private Shared _DeptRoleTranscripts As String = "DeptRoleTranscripts"
    ''' <summary>
    ''' Separate from DeptRoleStudentsCopyTranscripts; the two keys differ, so each holds its own
    ''' value.
    ''' </summary>
    Public Shared Property DeptRoleTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleTranscripts).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleTranscripts) = value
        End Set
    End Property

    '----------------------------------DeptRoleReports-------------------------------------------------------------------------
    Private Shared _DeptRoleReports As String = "DeptRoleReports"
    ''' <summary>
    ''' A single-entry group. Its getter returns String.Empty until a setter call in the current
    ''' session stores text.
    ''' </summary>
    Public Shared Property DeptRoleReports() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleReports) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleReports).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleReports) = value
        End Set
    End Property
    '----------------------------------DeptRoleDiscuss-------------------------------------------------------------------------
    Private Shared _DeptRoleDiscuss As String = "DeptRoleDiscuss"
    Public Shared Property DeptRoleDiscuss() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleDiscuss) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleDiscuss).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleDiscuss) = value
        End Set
    End Property


    '----------------------------------DeptRoleSetup-------------------------------------------------------------------------
    Private Shared _DeptRoleSetup As String = "DeptRoleSetup"
    ''' <summary>
    ''' Example: assigning "abc" and then reading in a later request of the same session returns
    ''' "abc". After Session.Remove("DeptRoleSetup"), the read returns String.Empty.
    ''' </summary>
    Public Shared Property DeptRoleSetup() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleSetup) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleSetup).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleSetup) = value
        End Set
    End Property

    '----------------------------------DeptRoleHome-------------------------------------------------------------------------
    Private Shared _DeptRoleHome As String = "DeptRoleHome"
    Public Shared Property DeptRoleHome() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleHome) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleHome).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleHome) = value
        End Set
    End Property
    '----------------------------------DeptRoleFTO-------------------------------------------------------------------------
    Private Shared _DeptRoleFTO As String = "DeptRoleFTO"
    ''' <summary>
    ''' The key text equals the property name, so Session("DeptRoleFTO") elsewhere reads the same
    ''' value this property returns, except that a direct read gives Nothing when the entry is
    ''' unset.
    ''' </summary>
    Public Shared Property DeptRoleFTO() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleFTO) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleFTO).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_DeptRoleFTO) = value
        End Set
    End Property
    '----------------------------------DeptRoleCreate-------------------------------------------------------------------------
    Private Shared _DeptRoleCreate As String = "DeptRoleCreate"
    Public Shared Property DeptRoleCreate() As String
        Get
            If System.Web.HttpContext.Current.Session(_DeptRoleCreate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_DeptRoleCreate).ToString
            End If
        End Get
        Set(value As String)
            ' The setter accepts any input without raising an error; only a missing context or
            ' session makes it fail.
            System.Web.HttpContext.Current.Session(_DeptRoleCreate) = value
        End Set
    End Property
  
#End Region

End Class
