''' <summary>
''' Keeps a set of per-user text values in ASP.NET session state and exposes each one as a Shared
''' String property, so callers never handle session keys themselves. Each private shared field
''' holds the key for one slot, and the matching property's getter and setter both index
''' HttpContext.Current.Session with that field. Because the storage is the current request's
''' session, these Shared members hold state per user session, not per process. A slot that was
''' never set, or was set to Nothing, reads back as String.Empty, so readers cannot tell an unset
''' slot from a cleared one. Every member needs a current HttpContext with session state available
''' when it is called.
''' </summary>
Public Class SessionFTORole
    ''' <summary>
    ''' The session key for FTORoleId is "RoleId", not the property name, so any other code that
    ''' indexes Session with the literal "RoleId" reads and overwrites this same slot.
    ''' </summary>
    Private Shared _FTORoleId As String = "RoleId"
    ''' <summary>
    ''' Each field from here down to _ViewClosed is the key for the property of the same name below.
    ''' Renaming a key string leaves values already stored in live sessions under the old key, and
    ''' the property then reads String.Empty for those sessions.
    ''' </summary>
    Private Shared _FTORoleOrganization As String = "FTORoleOrganization"
    Private Shared _FTORoleStudents As String = "FTORoleStudents"
    Private Shared _FTORoleStudentsAdd As String = "FTORoleStudentsAdd"
    Private Shared _FTORoleStudentsModify As String = "FTORoleStudentsModify"
    Private Shared _FTORoleStudentsDelete As String = "FTORoleStudentsDelete"
    Private Shared _FTORoleResources As String = "FTORoleResources"
    Private Shared _FTORoleResourcesAdd As String = "FTORoleResourcesAdd"
    Private Shared _FTORoleResourcesDelete As String = "FTORoleResourcesDelete"
    Private Shared _FTORoleResourcesModify As String = "FTORoleResourcesModify"
    Private Shared _FTORoleCatalog As String = "FTORoleCatalog"
    Private Shared _FTORoleCatalogDelete As String = "FTORoleCatalogDelete"
    Private Shared _FTORoleCatalogLive As String = "FTORoleCatalogLive"
    Private Shared _FTORoleCatalogProperties As String = "FTORoleCatalogProperties"
    Private Shared _FTORoleCatalogAddCatalog As String = "FTORoleCatalogAddCatalog"
    Private Shared _FTORoleApprove As String = "FTORoleApprove"
    Private Shared _FTORoleEnroll As String = "FTORoleEnroll"
    Private Shared _FTORoleEnrollAdd As String = "FTORoleEnrollAdd"
    Private Shared _FTORoleEnrollRemove As String = "FTORoleEnrollRemove"
    Private Shared _FTORoleTranscripts As String = "FTORoleTranscripts"
    Private Shared _FTORoleDiscuss As String = "FTORoleDiscuss"
    Private Shared _FTORoleHome As String = "FTORoleHome"
    Private Shared _FTORoleCurriculum As String = "FTORoleCurriculum"
    Private Shared _FTORoleFTO As String = "FTORoleFTO"
    Private Shared _FTORoleCreate As String = "FTORoleCreate"
    ''' <summary>
    ''' The nine keys from here to _LockMR carry no shared prefix, but each one still differs from
    ''' every other key in this class, so no two properties share a slot.
    ''' </summary>
    Private Shared _WriteDR As String = "WriteDR"
    Private Shared _WriteWR As String = "WriteWR"
    Private Shared _WriteMR As String = "WriteMR"
    Private Shared _ReadDR As String = "ReadDR"
    Private Shared _ReadWR As String = "ReadWR"
    Private Shared _ReadMR As String = "ReadMR"
    ''' <summary>
    ''' These keys spell "Signas" with a lowercase a, while the properties are named SignAs. The
    ''' properties go only through the field, so the spelling matters only to code that uses Session
    ''' with a literal key.
    ''' </summary>
    Private Shared _SignAsPPO As String = "SignasPPO"
    Private Shared _SignAsFTO As String = "SignasFTO"
    Private Shared _SignAsSUP As String = "SignasSUP"
    Private Shared _LockDR As String = "LockDR"
    Private Shared _LockWR As String = "LockWR"
    Private Shared _LockMR As String = "LockMR"
    Private Shared _ViewRank As String = "ViewRank"
    Private Shared _ViewClosed As String = "ViewClosed"

    ''' <summary>
    ''' These report keys have no As clause, so they are typed Object, though each holds a String.
    ''' The String is what reaches the Session indexer at run time.
    ''' </summary>
    Private Shared _RoleReportCustom = "RoleReportCustom"
    Private Shared _RoleReportAllCourses = "RoleReportAllCourses"
    Private Shared _RoleReportSpecificStudent = "RoleReportSpecificStudent"
    Private Shared _RoleReportOrganizationLevel = "RoleReportOrganizationLevel"
    Private Shared _RoleReportLiveClass = "RoleReportLiveClass"
    Private Shared _RoleReportListofCertificates = "RoleReportListofCertificates"
    Private Shared _RoleReportRequirements = "RoleReportRequirements"
    Private Shared _RoleReportCertifications = "RoleReportCertifications"
    Private Shared _RoleReportDecertifications = "RoleReportDecertifications"
    Private Shared _RoleReportListofCurriculums = "RoleReportListofCurriculums"
    Private Shared _RoleReportCurriculumActivity = "RoleReportCurriculumActivity"
    Private Shared _RoleReportContent = "RoleReportContent"
    Private Shared _RoleReportRoles = "RoleReportRoles"
    Private Shared _RoleReportOrganizationFilters = "RoleReportOrganizationFilters"
    Private Shared _RoleReportStudentLogins = "RoleReportStudentLogins"
    Private Shared _RoleReportLoginAttempts = "RoleReportLoginAttempts"
    Private Shared _RoleReportEquipment = "RoleReportEquipment"
    Private Shared _RoleReportStudentTranscripts = "RoleReportStudentTranscripts"
    Private Shared _RoleReportAttendance = "RoleReportAttendance"
    Private Shared _RoleReportActivity = "RoleReportActivity"
    Private Shared _RoleReportCompliance = "RoleReportCompliance"
    Private Shared _RoleReportDigitalSignature = "RoleReportDigitalSignature"
    Private Shared _RoleReportCertificate = "RoleReportCertificate"
    Private Shared _RoleReportClassCertificate = "RoleReportClassCertificate"
    Private Shared _RoleReportCourse = "RoleReportCourse"
    Private Shared _RoleReportSingleCourse = "RoleReportSingleCourse"
    Private Shared _RoleReportStudent = "RoleReportStudent"
    Private Shared _RoleReportStudentOrganization = "RoleReportStudentOrganization"
    Private Shared _RoleReportStudentHierarchy = "RoleReportStudentHierarchy"
    Private Shared _RoleReportStudentDepartment = "RoleReportStudentDepartment"
    Private Shared _RoleReportStudentSection = "RoleReportStudentSection"
    Private Shared _RoleReportOrganizationSummary = "RoleReportOrganizationSummary"

    ''' <summary>
    ''' Callers use SessionFTORole.RoleReportCustom with no instance. The value still lives in the
    ''' current user's session, so each session holds its own copy.
    ''' </summary>
    Public Shared Property RoleReportCustom() As String
        Get
            ' The Is Nothing test comes before ToString because calling ToString on a missing
            ' entry would throw a NullReferenceException.
            If System.Web.HttpContext.Current.Session(_RoleReportCustom) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCustom).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCustom) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: after RoleReportAllCourses = "1", a later request in the same session reads "1". In
    ''' a fresh session the getter returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportAllCourses() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportAllCourses) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportAllCourses).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The assignment replaces whatever was stored under this key, whatever its type. No
            ' comparison with the old value is made.
            System.Web.HttpContext.Current.Session(_RoleReportAllCourses) = value
        End Set
    End Property
    ''' <summary>
    ''' No trimming or parsing is done. " 1" is stored and returned with its space, and the caller
    ''' decides what the text means.
    ''' </summary>
    Public Shared Property RoleReportSpecificStudent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing stores Nothing under the key, which the getter then reports as
            ' String.Empty, the same as never having set it.
            System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent) = value
        End Set
    End Property
    ''' <summary>
    ''' The getter looks the key up twice, once for the Nothing test and once to read. Both lookups
    ''' use the same field, so they stay in step if the key string changes.
    ''' </summary>
    Public Shared Property RoleReportOrganizationLevel() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel) = value
        End Set
    End Property
    ''' <summary>
    ''' Reading never writes. Getting an unset value returns String.Empty without storing it, so the
    ''' key stays absent until a setter runs.
    ''' </summary>
    Public Shared Property RoleReportLiveClass() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportLiveClass) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportLiveClass).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportLiveClass) = value
        End Set
    End Property
    ''' <summary>
    ''' If other code stores a non-String object under this key, the getter returns that object's
    ''' ToString result rather than failing.
    ''' </summary>
    Public Shared Property RoleReportListofCertificates() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportListofCertificates) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportListofCertificates).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportListofCertificates) = value
        End Set
    End Property
    ''' <summary>
    ''' An empty string and an absent key read the same here. A caller cannot use this property to
    ''' tell a slot set to "" from one never set.
    ''' </summary>
    Public Shared Property RoleReportRequirements() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportRequirements) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportRequirements).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Setting String.Empty does not remove the entry. The key stays in the session holding
            ' an empty string.
            System.Web.HttpContext.Current.Session(_RoleReportRequirements) = value
        End Set
    End Property
    ''' <summary>
    ''' Like every property here it goes through HttpContext.Current. On a thread with no current
    ''' request that is Nothing, and the call throws a NullReferenceException.
    ''' </summary>
    Public Shared Property RoleReportCertifications() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCertifications) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCertifications).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCertifications) = value
        End Set
    End Property
    ''' <summary>
    ''' Where session state is disabled for the handling page, HttpContext.Current.Session is
    ''' Nothing, so both accessors throw before any key lookup.
    ''' </summary>
    Public Shared Property RoleReportDecertifications() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportDecertifications) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportDecertifications).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportDecertifications) = value
        End Set
    End Property
    ''' <summary>
    ''' The value persists across requests for as long as the session lives. Once the session ends
    ''' it is gone, and the getter goes back to String.Empty.
    ''' </summary>
    Public Shared Property RoleReportListofCurriculums() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The setter does nothing beyond this one session write. Nothing else in this class
            ' reacts to the change.
            System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums) = value
        End Set
    End Property
    ''' <summary>
    ''' The key and the property name match here, so code that reads Session with the literal
    ''' "RoleReportCurriculumActivity" sees the same value.
    ''' </summary>
    Public Shared Property RoleReportCurriculumActivity() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: RoleReportContent = "" followed by a read gives "", and RoleReportContent = Nothing
    ''' followed by a read also gives "".
    ''' </summary>
    Public Shared Property RoleReportContent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportContent) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportContent).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportContent) = value
        End Set
    End Property
    ''' <summary>
    ''' The key "RoleReportRoles" is distinct from "RoleId", so this slot and FTORoleId never
    ''' overwrite each other.
    ''' </summary>
    Public Shared Property RoleReportRoles() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportRoles) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportRoles).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportRoles) = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns one String, never a parsed collection. Any structure inside the text is
    ''' for the caller to split.
    ''' </summary>
    Public Shared Property RoleReportOrganizationFilters() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters) = value
        End Set
    End Property
    ''' <summary>
    ''' StudentLogins and LoginAttempts below use separate keys, so setting one does not change the
    ''' other.
    ''' </summary>
    Public Shared Property RoleReportStudentLogins() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentLogins) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentLogins).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentLogins) = value
        End Set
    End Property
    Public Shared Property RoleReportLoginAttempts() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts) = value
        End Set
    End Property
    ''' <summary>
    ''' No type check is done on read. Whatever object sits under the key is converted with
    ''' ToString, so a Boolean True stored directly in Session reads as "True".
    ''' </summary>
    Public Shared Property RoleReportEquipment() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportEquipment) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportEquipment).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportEquipment) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is separate from FTORoleTranscripts, whose key is "FTORoleTranscripts". The two
    ''' never share a value.
    ''' </summary>
    Public Shared Property RoleReportStudentTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts) = value
        End Set
    End Property
    ''' <summary>
    ''' Session storage belongs to one user's session. An assignment here in one session is not seen
    ''' by a request running under another session.
    ''' </summary>
    Public Shared Property RoleReportAttendance() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportAttendance) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportAttendance).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportAttendance) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: text set during one page's postback is read back unchanged during the next page's
    ''' load, because both requests share the session.
    ''' </summary>
    Public Shared Property RoleReportActivity() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportActivity) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportActivity).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportActivity) = value
        End Set
    End Property
    ''' <summary>
    ''' The set is a single indexer assignment. The slot holds either the old value or the new one,
    ''' never a mix.
    ''' </summary>
    Public Shared Property RoleReportCompliance() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCompliance) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCompliance).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCompliance) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is unrelated to SignAsPPO, SignAsFTO and SignAsSUP, which each have their own
    ''' keys.
    ''' </summary>
    Public Shared Property RoleReportDigitalSignature() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportCertificate, RoleReportClassCertificate and RoleReportListofCertificates are
    ''' stored under three separate keys, so each holds its own text.
    ''' </summary>
    Public Shared Property RoleReportCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCertificate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCertificate).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCertificate) = value
        End Set
    End Property
    Public Shared Property RoleReportClassCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportClassCertificate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportClassCertificate).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportClassCertificate) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportCourse, RoleReportSingleCourse and RoleReportAllCourses each keep their own slot,
    ''' and no one of them is derived from another.
    ''' </summary>
    Public Shared Property RoleReportCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCourse) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCourse).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCourse) = value
        End Set
    End Property
    Public Shared Property RoleReportSingleCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportSingleCourse) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportSingleCourse).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportSingleCourse) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportStudent and the Organization, Hierarchy, Department and Section variants that
    ''' follow each keep their own slot. Setting the base one leaves the variants unchanged.
    ''' </summary>
    Public Shared Property RoleReportStudent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudent) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudent).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudent) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored text exactly, with case preserved. "Yes" and "yes" come back
    ''' as different values to callers.
    ''' </summary>
    Public Shared Property RoleReportStudentHierarchy() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentDepartment() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentSection() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentSection) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentSection).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentSection) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the last report slot. The FTORole and other slots below follow the same read and
    ''' write rules.
    ''' </summary>
    Public Shared Property RoleReportOrganizationSummary() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the "RoleId" slot through _FTORoleId. A search of the session keys for
    ''' "FTORoleId" finds nothing, because the key and the property name differ.
    ''' </summary>
    Public Shared Property FTORoleId() As String
        Get
            ' For a stored String, the Else branch returns the same text. Callers then never
            ' receive Nothing and can call members such as Length without a null check.
            If System.Web.HttpContext.Current.Session(_FTORoleId) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleId).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleId) = value
        End Set
    End Property
    ''' <summary>
    ''' The setter is typed String, so through this property only text or Nothing reaches the slot.
    ''' Other types can arrive only from code writing Session directly.
    ''' </summary>
    Public Shared Property FTORoleOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleOrganization).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is independent of FTORoleStudentsAdd, Modify and Delete. Each has its own key, and
    ''' setting one leaves the others as they were.
    ''' </summary>
    Public Shared Property FTORoleStudents() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleStudents) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleStudents).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleStudents) = value
        End Set
    End Property
    ''' <summary>
    ''' Within one request a set is visible to the next get at once. Both go straight to the session
    ''' object, and this class caches no copy.
    ''' </summary>
    Public Shared Property FTORoleStudentsAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleStudentsAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleStudentsAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleStudentsAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: FTORoleStudentsModify = "Y" then FTORoleStudentsModify = "N" leaves "N". The second
    ''' write simply overwrites the first.
    ''' </summary>
    Public Shared Property FTORoleStudentsModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleStudentsModify) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleStudentsModify).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleStudentsModify) = value
        End Set
    End Property
    ''' <summary>
    ''' Because the unset default is String.Empty, a test such as FTORoleStudentsDelete = "1" is
    ''' False in a session where nothing was stored, and it throws no exception.
    ''' </summary>
    Public Shared Property FTORoleStudentsDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleStudentsDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleStudentsDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleStudentsDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' The Resources properties are declared in Add, Modify, Delete order, while their fields run
    ''' Add, Delete, Modify. The order has no effect, since each property names its field directly.
    ''' </summary>
    Public Shared Property FTORoleResources() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleResources) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleResources).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleResources) = value
        End Set
    End Property
    ''' <summary>
    ''' The Nothing check and the read are two separate indexer calls on the session. When the key
    ''' is present, both return the same entry.
    ''' </summary>
    Public Shared Property FTORoleResourcesAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleResourcesAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleResourcesAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleResourcesAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' Whitespace is kept as assigned. "Y " and "Y" are different stored values, and the getter
    ''' does not normalise them.
    ''' </summary>
    Public Shared Property FTORoleResourcesModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleResourcesModify) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleResourcesModify).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleResourcesModify) = value
        End Set
    End Property
    ''' <summary>
    ''' To clear this slot, assign Nothing or String.Empty. The class has no remove method, so the
    ''' key itself is never taken out of the session here.
    ''' </summary>
    Public Shared Property FTORoleResourcesDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleResourcesDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleResourcesDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleResourcesDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' "FTORoleCatalog" is a prefix of the four catalog keys below. Session lookup matches whole
    ''' keys, so they never collide.
    ''' </summary>
    Public Shared Property FTORoleCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleCatalog) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCatalog).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCatalog) = value
        End Set
    End Property
    ''' <summary>
    ''' There is no instance state. Every call goes to HttpContext.Current at that moment, so the
    ''' result follows whichever request is running on the calling thread.
    ''' </summary>
    Public Shared Property FTORoleCatalogDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleCatalogDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCatalogDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCatalogDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' The extra parentheses around the Is Nothing test change nothing, and this getter behaves
    ''' like the others.
    ''' </summary>
    Public Shared Property FTORoleCatalogLive() As String
        Get
            If (System.Web.HttpContext.Current.Session(_FTORoleCatalogLive) Is Nothing) Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCatalogLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCatalogLive) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: with "abc" stored, the check finds a value and ToString returns "abc". Just after a
    ''' session starts, the getter returns String.Empty.
    ''' </summary>
    Public Shared Property FTORoleCatalogProperties() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleCatalogProperties) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCatalogProperties).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCatalogProperties) = value
        End Set
    End Property
    ''' <summary>
    ''' The key repeats "Catalog" as "FTORoleCatalogAddCatalog". Code outside this class that
    ''' touches Session directly must spell it the same way.
    ''' </summary>
    Public Shared Property FTORoleCatalogAddCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleCatalogAddCatalog) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCatalogAddCatalog).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCatalogAddCatalog) = value
        End Set
    End Property
    ''' <summary>
    ''' The last write wins. If two pages assign different text in turn, the getter returns
    ''' whichever assignment ran last in the session.
    ''' </summary>
    Public Shared Property FTORoleApprove() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleApprove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleApprove).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleApprove) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is paired by name with FTORoleEnrollAdd and FTORoleEnrollRemove below, but each
    ''' has its own key, and this class keeps no relation between the three values.
    ''' </summary>
    Public Shared Property FTORoleEnroll() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleEnroll) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleEnroll).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleEnroll) = value
        End Set
    End Property
    Public Shared Property FTORoleEnrollAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleEnrollAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleEnrollAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The Session indexer adds the key if it is absent and replaces the value if it is
            ' present, so the first set and later sets use the same statement.
            System.Web.HttpContext.Current.Session(_FTORoleEnrollAdd) = value
        End Set
    End Property
    ''' <summary>
    ''' This property only reads and writes a text value. It removes nothing from the session.
    ''' </summary>
    Public Shared Property FTORoleEnrollRemove() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleEnrollRemove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleEnrollRemove).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleEnrollRemove) = value
        End Set
    End Property
    ''' <summary>
    ''' Values outlive the page that set them. Text left by an earlier page stays readable here
    ''' until it is overwritten or the session ends.
    ''' </summary>
    Public Shared Property FTORoleTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleTranscripts) = value
        End Set
    End Property
    Public Shared Property FTORoleDiscuss() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleDiscuss) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleDiscuss).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleDiscuss) = value
        End Set
    End Property
    ''' <summary>
    ''' Code that indexes Session with the literal "FTORoleHome" shares this value. Any new key
    ''' added elsewhere must differ from it to stay separate.
    ''' </summary>
    Public Shared Property FTORoleHome() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleHome) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleHome).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleHome) = value
        End Set
    End Property
    ''' <summary>
    ''' This slot is independent of RoleReportListofCurriculums and RoleReportCurriculumActivity,
    ''' which use different keys.
    ''' </summary>
    Public Shared Property FTORoleCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleCurriculum) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCurriculum).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCurriculum) = value
        End Set
    End Property
    ''' <summary>
    ''' Each read costs two session lookups and a ToString. Callers that read this several times per
    ''' request pay that each time, because nothing is cached here.
    ''' </summary>
    Public Shared Property FTORoleFTO() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleFTO) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleFTO).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleFTO) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: in a session where only FTORoleCreate was set to "1", this property reads "1" and
    ''' every other property in this class reads String.Empty.
    ''' </summary>
    Public Shared Property FTORoleCreate() As String
        Get
            If System.Web.HttpContext.Current.Session(_FTORoleCreate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_FTORoleCreate).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_FTORoleCreate) = value
        End Set
    End Property
    ''' <summary>
    ''' WriteDR, ReadDR and LockDR share no storage, and the same holds for the WR and MR triples.
    ''' WriteDR can hold text while ReadDR is still empty.
    ''' </summary>
    Public Shared Property WriteDR() As String
        Get
            If System.Web.HttpContext.Current.Session(_WriteDR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_WriteDR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_WriteDR) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: WriteWR = "x" then a read gives "x". WriteWR = Nothing then a read gives
    ''' String.Empty.
    ''' </summary>
    Public Shared Property WriteWR() As String
        Get
            If System.Web.HttpContext.Current.Session(_WriteWR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_WriteWR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_WriteWR) = value
        End Set
    End Property
    Public Shared Property WriteMR() As String
        Get
            If System.Web.HttpContext.Current.Session(_WriteMR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_WriteMR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_WriteMR) = value
        End Set
    End Property
    ''' <summary>
    ''' Reading this slot does not consult WriteDR or LockDR. The value is only what was last
    ''' assigned to ReadDR in this session.
    ''' </summary>
    Public Shared Property ReadDR() As String
        Get
            If System.Web.HttpContext.Current.Session(_ReadDR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_ReadDR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_ReadDR) = value
        End Set
    End Property
    Public Shared Property ReadWR() As String
        Get
            If System.Web.HttpContext.Current.Session(_ReadWR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_ReadWR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_ReadWR) = value
        End Set
    End Property
    Public Shared Property ReadMR() As String
        Get
            If System.Web.HttpContext.Current.Session(_ReadMR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_ReadMR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_ReadMR) = value
        End Set
    End Property
    ''' <summary>
    ''' Stored under "SignasPPO" through _SignAsPPO, so direct Session access elsewhere must use
    ''' that exact key text.
    ''' </summary>
    Public Shared Property SignAsPPO() As String
        Get
            If System.Web.HttpContext.Current.Session(_SignAsPPO) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SignAsPPO).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SignAsPPO) = value
        End Set
    End Property
    Public Shared Property SignAsFTO() As String
        Get
            If System.Web.HttpContext.Current.Session(_SignAsFTO) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SignAsFTO).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SignAsFTO) = value
        End Set
    End Property
    ''' <summary>
    ''' The three SignAs slots are separate keys, so any number of them may hold text at the same
    ''' time.
    ''' </summary>
    Public Shared Property SignAsSUP() As String
        Get
            If System.Web.HttpContext.Current.Session(_SignAsSUP) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SignAsSUP).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SignAsSUP) = value
        End Set
    End Property
    ''' <summary>
    ''' Despite the name, this property only stores text. It takes no lock and does not block other
    ''' requests or callers.
    ''' </summary>
    Public Shared Property LockDR() As String
        Get
            If System.Web.HttpContext.Current.Session(_LockDR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_LockDR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_LockDR) = value
        End Set
    End Property
    Public Shared Property LockWR() As String
        Get
            If System.Web.HttpContext.Current.Session(_LockWR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_LockWR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_LockWR) = value
        End Set
    End Property
    Public Shared Property LockMR() As String
        Get
            If System.Web.HttpContext.Current.Session(_LockMR) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_LockMR).ToString
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_LockMR) = value
        End Set
    End Property
    ''' <summary>
    ''' The setter omits ByVal, but Visual Basic passes by value by default, so it behaves like the
    ''' other setters.
    ''' </summary>
    Public Shared Property ViewRank() As String
        Get
            If System.Web.HttpContext.Current.Session(_ViewRank) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_ViewRank).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_ViewRank) = value
        End Set
    End Property
    ''' <summary>
    ''' Follows the same rules as every other slot: String.Empty when unset or Nothing, otherwise
    ''' ToString of the stored value.
    ''' </summary>
    Public Shared Property ViewClosed() As String
        Get
            If System.Web.HttpContext.Current.Session(_ViewClosed) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_ViewClosed).ToString
            End If
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session(_ViewClosed) = value
        End Set
    End Property
End Class
