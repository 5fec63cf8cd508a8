''' <summary>
''' Typed access to supervisor report and permission values kept in ASP.NET session state. Only the
''' key names are Shared; each value lives in the current user's session, so one user's settings are
''' never visible to another. Every member goes through HttpContext.Current.Session, so it may be
''' used only while a request with session state is running. On a background thread, or in a handler
''' without session access, the context or the session is Nothing and the call throws
''' NullReferenceException. When the session expires or is abandoned, every property reads as empty
''' again until it is set anew. Session keys are global within a session. Keys without a prefix,
''' such as "RoleReportCustom" or "RoleId", collide with any other helper or page that uses the same
''' string.
''' </summary>
Public Class SessionSupervisorRole
#Region "Role reports"

    ''' <summary>
    ''' Key fields in this region have no As clause, so they are typed Object, which compiles only
    ''' with Option Strict Off. The Session lookup with an Object key is then bound at run time by
    ''' the key's actual type, so each key must stay a String to be looked up by name and not by
    ''' position.
    ''' </summary>
    Private Shared _RoleReportCustom = "RoleReportCustom"
    ''' <summary>
    ''' The getter returns String.Empty rather than Nothing for an empty slot, so callers can call
    ''' Trim, Length or Equals on the result without a null check, as long as a session exists.
    ''' </summary>
    Public Shared Property RoleReportCustom() As String
        Get
            ' A missing key and a stored Nothing both read back as String.Empty. Callers cannot
            ' tell "never set" from "cleared" or from a real empty string, so test for empty, not
            ' for Nothing.
            If System.Web.HttpContext.Current.Session(_RoleReportCustom) Is Nothing Then
                Return String.Empty
            Else
                ' Other code may write this slot straight through Session with the same key.
                ' Whatever object is stored comes back through ToString. A Boolean True, for
                ' example, reads back as "True", not "true" or "1".
                Return System.Web.HttpContext.Current.Session(_RoleReportCustom).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing makes the getter return String.Empty again. Only strings are
            ' written through this setter, and strings are serializable, so the values also work
            ' with out-of-process session modes.
            System.Web.HttpContext.Current.Session(_RoleReportCustom) = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as RoleReportCustom: one session key per property. An unset key reads as empty,
    ''' and any stored object is returned through ToString.
    ''' </summary>
    Private Shared _RoleReportAllCourses = "RoleReportAllCourses"
    ''' <summary>
    ''' The key string matches the property name, so a page that uses
    ''' Session("RoleReportAllCourses") directly reads and writes this same value, and the two
    ''' routes stay in step.
    ''' </summary>
    Public Shared Property RoleReportAllCourses() As String
        Get
            ' The slot is looked up twice: once for the Nothing test and once for ToString. Each
            ' lookup goes through HttpContext.Current again, so both need the same live request
            ' with session state.
            If System.Web.HttpContext.Current.Session(_RoleReportAllCourses) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportAllCourses).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' Storing "" leaves a non-Nothing String in the slot, while storing Nothing leaves the
            ' slot empty. Both read back as String.Empty, so the getter cannot tell them apart.
            System.Web.HttpContext.Current.Session(_RoleReportAllCourses) = value
        End Set
    End Property

    ''' <summary>
    ''' The key field is Shared and not ReadOnly, and its text is the slot name in every user's
    ''' session. If the text changes, values already held in live sessions become unreachable and
    ''' read as empty.
    ''' </summary>
    Private Shared _RoleReportSpecificStudent = "RoleReportSpecificStudent"
    ''' <summary>
    ''' Example: after RoleReportSpecificStudent = "Y", the getter finds a non-Nothing String, calls
    ''' ToString on it and returns "Y". ToString on a String gives back the same text.
    ''' </summary>
    Public Shared Property RoleReportSpecificStudent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent) Is Nothing Then
                Return String.Empty
            Else
                ' Values come back character for character, including leading or trailing spaces,
                ' because ToString on a stored String does not alter it.
                Return System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent) = value
        End Set
    End Property

    Private Shared _RoleReportOrganizationLevel = "RoleReportOrganizationLevel"
    ''' <summary>
    ''' Values are per session. Two supervisors signed in at the same time each see only what was
    ''' set in their own session for RoleReportOrganizationLevel.
    ''' </summary>
    Public Shared Property RoleReportOrganizationLevel() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel) Is Nothing Then
                Return String.Empty
            Else
                ' If other code stores an Integer 3 under this key, the getter returns "3".
                ' Callers that need a number must convert the text themselves.
                Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel) = value
        End Set
    End Property

    Private Shared _RoleReportLiveClass = "RoleReportLiveClass"
    ''' <summary>
    ''' Reading an unset slot does not create it, because the Session indexer returns Nothing for a
    ''' missing key. The slot stays absent until the setter or other code writes it.
    ''' </summary>
    Public Shared Property RoleReportLiveClass() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportLiveClass) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportLiveClass).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' Each assignment replaces the whole value, with no append or merge. A caller that
            ' keeps several items in this string must read it, edit it and write it back.
            System.Web.HttpContext.Current.Session(_RoleReportLiveClass) = value
        End Set
    End Property

    Private Shared _RoleReportListofCertificates = "RoleReportListofCertificates"
    ''' <summary>
    ''' The key text matches the property name exactly, including the lowercase "of". Direct Session
    ''' access that copies the same spelling reaches the same slot.
    ''' </summary>
    Public Shared Property RoleReportListofCertificates() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportListofCertificates) Is Nothing Then
                Return String.Empty
            Else
                ' If another page stores a DateTime under this key, ToString formats it with the
                ' current thread's culture, so the returned text can differ between users with
                ' different cultures.
                Return System.Web.HttpContext.Current.Session(_RoleReportListofCertificates).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportListofCertificates) = value
        End Set
    End Property

    Private Shared _RoleReportRequirements = "RoleReportRequirements"
    ''' <summary>
    ''' There is no validation in the setter. Any string, such as "1", "yes" or "True", is kept as
    ''' written, and callers decide what counts as granted.
    ''' </summary>
    Public Shared Property RoleReportRequirements() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportRequirements) Is Nothing Then
                Return String.Empty
            Else
                ' Strings are immutable, so the returned value can be passed around freely.
                ' Changing the property later does not alter text a caller already holds.
                Return System.Web.HttpContext.Current.Session(_RoleReportRequirements).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportRequirements) = value
        End Set
    End Property

    Private Shared _RoleReportCertifications = "RoleReportCertifications"
    ''' <summary>
    ''' RoleReportCertifications, RoleReportCertificate and RoleReportClassCertificate each have
    ''' their own key. Setting one leaves the other two as they were.
    ''' </summary>
    Public Shared Property RoleReportCertifications() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCertifications) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCertifications).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCertifications) = value
        End Set
    End Property

    Private Shared _RoleReportDecertifications = "RoleReportDecertifications"
    ''' <summary>
    ''' RoleReportDecertifications has no link to RoleReportCertifications in this class. Clearing
    ''' or setting one does not touch the other, so any rule tying them together belongs to callers.
    ''' </summary>
    Public Shared Property RoleReportDecertifications() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportDecertifications) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportDecertifications).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportDecertifications) = value
        End Set
    End Property

    Private Shared _RoleReportListofCurriculums = "RoleReportListofCurriculums"
    ''' <summary>
    ''' Same pattern, keyed by "RoleReportListofCurriculums". If a caller stores a Char array
    ''' directly under this key, ToString on it gives the array's type name, not its characters.
    ''' </summary>
    Public Shared Property RoleReportListofCurriculums() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums) = value
        End Set
    End Property

    Private Shared _RoleReportCurriculumActivity = "RoleReportCurriculumActivity"
    ''' <summary>
    ''' RoleReportCurriculumActivity and RoleReportActivity are separate keys. A value set for one
    ''' does not show up through the other.
    ''' </summary>
    Public Shared Property RoleReportCurriculumActivity() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity) = value
        End Set
    End Property

    Private Shared _RoleReportContent = "RoleReportContent"
    ''' <summary>
    ''' Session.Remove("RoleReportContent") and setting this property to Nothing have the same
    ''' visible result: the getter then returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportContent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportContent) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportContent).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportContent) = value
        End Set
    End Property

    Private Shared _RoleReportRoles = "RoleReportRoles"
    ''' <summary>
    ''' Because the property is Shared, callers read it as SessionSupervisorRole.RoleReportRoles
    ''' with no instance. An instance of the class holds no state of its own.
    ''' </summary>
    Public Shared Property RoleReportRoles() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportRoles) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportRoles).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportRoles) = value
        End Set
    End Property

    Private Shared _RoleReportOrganizationFilters = "RoleReportOrganizationFilters"
    ''' <summary>
    ''' The getter only reads. Checking RoleReportOrganizationFilters in a condition does not change
    ''' the session, so it can be tested as often as needed within a request.
    ''' </summary>
    Public Shared Property RoleReportOrganizationFilters() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters) = value
        End Set
    End Property

    Private Shared _RoleReportStudentLogins = "RoleReportStudentLogins"
    ''' <summary>
    ''' RoleReportStudentLogins and RoleReportLoginAttempts use distinct keys. Each must be set on
    ''' its own for a session.
    ''' </summary>
    Public Shared Property RoleReportStudentLogins() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentLogins) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentLogins).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentLogins) = value
        End Set
    End Property
    Private Shared _RoleReportLoginAttempts = "RoleReportLoginAttempts"
    ''' <summary>
    ''' Comparison with String.Equals is ordinal and case-sensitive: a stored "True" does not equal
    ''' "true". Callers must compare against the exact text that was written.
    ''' </summary>
    Public Shared Property RoleReportLoginAttempts() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts) = value
        End Set
    End Property
    Private Shared _RoleReportEquipment = "RoleReportEquipment"
    ''' <summary>
    ''' After the session times out, RoleReportEquipment reads as String.Empty on the next request.
    ''' Any check that requires a non-empty value fails until it is set again.
    ''' </summary>
    Public Shared Property RoleReportEquipment() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportEquipment) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportEquipment).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportEquipment) = value
        End Set
    End Property

    Private Shared _RoleReportStudentTranscripts = "RoleReportStudentTranscripts"
    ''' <summary>
    ''' RoleReportStudentTranscripts is stored apart from SupRoleTranscripts. The two keys are
    ''' unrelated in this class.
    ''' </summary>
    Public Shared Property RoleReportStudentTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts) = value
        End Set
    End Property

    Private Shared _RoleReportAttendance = "RoleReportAttendance"
    ''' <summary>
    ''' A stored Decimal 1.5 would read back as "1.5" or "1,5", depending on the current culture,
    ''' because ToString is called with no format or culture argument.
    ''' </summary>
    Public Shared Property RoleReportAttendance() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportAttendance) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportAttendance).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportAttendance) = value
        End Set
    End Property

    Private Shared _RoleReportActivity = "RoleReportActivity"
    ''' <summary>
    ''' Lookup is by the whole key string, so RoleReportActivity is not affected by keys such as
    ''' RoleReportCurriculumActivity that merely end in the same word.
    ''' </summary>
    Public Shared Property RoleReportActivity() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportActivity) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportActivity).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportActivity) = value
        End Set
    End Property

    Private Shared _RoleReportCompliance = "RoleReportCompliance"
    ''' <summary>
    ''' Setting RoleReportCompliance to String.Empty makes it read exactly like a session where it
    ''' was never set. Callers cannot infer whether it was ever assigned.
    ''' </summary>
    Public Shared Property RoleReportCompliance() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCompliance) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCompliance).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCompliance) = value
        End Set
    End Property

    Private Shared _RoleReportDigitalSignature = "RoleReportDigitalSignature"
    ''' <summary>
    ''' The setter takes a String, so passing a Boolean from VB code with Option Strict Off converts
    ''' it to "True" or "False" before storage, and it reads back the same way.
    ''' </summary>
    Public Shared Property RoleReportDigitalSignature() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature) = value
        End Set
    End Property

    Private Shared _RoleReportCertificate = "RoleReportCertificate"
    ''' <summary>
    ''' Renaming the property does not change the slot; only the text in _RoleReportCertificate
    ''' decides where the value lives.
    ''' </summary>
    Public Shared Property RoleReportCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCertificate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCertificate).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCertificate) = value
        End Set
    End Property
    Private Shared _RoleReportClassCertificate = "RoleReportClassCertificate"
    ''' <summary>
    ''' RoleReportClassCertificate is independent of RoleReportCertificate. A page that checks both
    ''' reads two separate session slots.
    ''' </summary>
    Public Shared Property RoleReportClassCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportClassCertificate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportClassCertificate).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportClassCertificate) = value
        End Set
    End Property

    Private Shared _RoleReportCourse = "RoleReportCourse"
    ''' <summary>
    ''' RoleReportCourse, RoleReportSingleCourse and RoleReportAllCourses each hold their own value.
    ''' Setting one of them never implies anything about the others here.
    ''' </summary>
    Public Shared Property RoleReportCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCourse) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportCourse).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCourse) = value
        End Set
    End Property

    Private Shared _RoleReportSingleCourse = "RoleReportSingleCourse"
    ''' <summary>
    ''' Example: with RoleReportSingleCourse unset, the Is Nothing test is True and the getter
    ''' returns "" without calling ToString, so no exception arises from the missing value.
    ''' </summary>
    Public Shared Property RoleReportSingleCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportSingleCourse) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportSingleCourse).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportSingleCourse) = value
        End Set
    End Property

    Private Shared _RoleReportStudent = "RoleReportStudent"
    ''' <summary>
    ''' Keys that share the "RoleReportStudent" prefix, such as RoleReportStudentOrganization, are
    ''' separate entries. Session lookup matches the full key, not a prefix.
    ''' </summary>
    Public Shared Property RoleReportStudent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudent) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudent).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudent) = value
        End Set
    End Property

    Private Shared _RoleReportStudentOrganization = "RoleReportStudentOrganization"
    ''' <summary>
    ''' The value is kept only in this user's session. Nothing here writes it to a database, so it
    ''' must be reloaded into the session whenever a new session starts.
    ''' </summary>
    Public Shared Property RoleReportStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization) = value
        End Set
    End Property

    Private Shared _RoleReportStudentHierarchy = "RoleReportStudentHierarchy"
    ''' <summary>
    ''' The setter returns nothing and raises no event. Other pages only see a change when they next
    ''' read the property.
    ''' </summary>
    Public Shared Property RoleReportStudentHierarchy() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy) = value
        End Set
    End Property

    Private Shared _RoleReportStudentDepartment = "RoleReportStudentDepartment"
    ''' <summary>
    ''' Same getter pattern: Nothing becomes "", and any other stored object becomes its ToString
    ''' text.
    ''' </summary>
    Public Shared Property RoleReportStudentDepartment() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment) = value
        End Set
    End Property

    Private Shared _RoleReportStudentSection = "RoleReportStudentSection"
    ''' <summary>
    ''' If the stored object's type overrides ToString, that override decides the text returned.
    ''' Strings written through the setter come back unchanged.
    ''' </summary>
    Public Shared Property RoleReportStudentSection() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentSection) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportStudentSection).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentSection) = value
        End Set
    End Property

    Private Shared _RoleReportOrganizationSummary = "RoleReportOrganizationSummary"
    ''' <summary>
    ''' RoleReportOrganizationSummary is the last report value. Like the others, it starts empty in
    ''' every new session until something sets it.
    ''' </summary>
    Public Shared Property RoleReportOrganizationSummary() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary) = value
        End Set
    End Property


#End Region

#Region "Role viewing"

    ''' <summary>
    ''' The session key here is "RoleId", not the property name. Any code that reads or writes
    ''' Session("RoleId") directly shares this same value. This key is typed String, so the lookup
    ''' is bound at compile time.
    ''' </summary>
    Private Shared _SupRoleId As String = "RoleId"
    ''' <summary>
    ''' The property name and the slot name differ here: SupRoleId reads Session("RoleId"). Example:
    ''' if a login page stores the Integer 12 under "RoleId", SupRoleId returns "12".
    ''' </summary>
    Public Shared Property SupRoleId() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleId) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleId).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' The setter always stores a String under "RoleId", replacing whatever type other code
            ' put there. Code that then uses DirectCast to Integer on Session("RoleId") throws
            ' InvalidCastException, while CInt would convert "12".
            System.Web.HttpContext.Current.Session(_SupRoleId) = value
        End Set
    End Property

    ''' <summary>
    ''' From here on, some key fields are declared As Object and others As String. All of them hold
    ''' a string. The Object-typed ones are bound at run time, as described for the report keys.
    ''' Changing a key's declared type changes only how the lookup is bound, not the slot it
    ''' reaches.
    ''' </summary>
    Private Shared _SupRoleOrganization As Object = "SupRoleOrganization"
    ''' <summary>
    ''' SupRoleOrganization has an Object-typed key, yet it returns a String like every other
    ''' property. The key's type affects only how the lookup is bound.
    ''' </summary>
    Public Shared Property SupRoleOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleOrganization).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleOrganization) = value
        End Set
    End Property

    Private Shared _SupRoleStudents As Object = "SupRoleStudents"
    ''' <summary>
    ''' SupRoleStudents and its Add, Modify and Delete companions are four separate slots. Granting
    ''' SupRoleStudents does not grant any of the three actions.
    ''' </summary>
    Public Shared Property SupRoleStudents() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudents) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudents).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudents) = value
        End Set
    End Property

    ''' <summary>
    ''' Permission values start out empty in every new session. A check that compares against a
    ''' specific non-empty value therefore does not match until this property has been set for the
    ''' session.
    ''' </summary>
    Private Shared _SupRoleStudentsAdd As Object = "SupRoleStudentsAdd"
    ''' <summary>
    ''' Example: with no value set, a check such as SupRoleStudentsAdd = "1" compares "" with "1"
    ''' and is False, so the action stays unavailable until the session is filled.
    ''' </summary>
    Public Shared Property SupRoleStudentsAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsAdd).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsAdd) = value
        End Set
    End Property

    Private Shared _SupRoleStudentsModify As Object = "SupRoleStudentsModify"
    ''' <summary>
    ''' The setter accepts Nothing, which makes SupRoleStudentsModify read as "" again. That is how
    ''' a caller withdraws the value for the rest of the session.
    ''' </summary>
    Public Shared Property SupRoleStudentsModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsModify) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsModify).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsModify) = value
        End Set
    End Property

    Private Shared _SupRoleStudentsDelete As Object = "SupRoleStudentsDelete"
    ''' <summary>
    ''' SupRoleStudentsDelete is read from the session on each access and is not cached in a field.
    ''' Changes made earlier in the same request are visible at once.
    ''' </summary>
    Public Shared Property SupRoleStudentsDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsDelete).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsDelete) = value
        End Set
    End Property

    ''' <summary>
    ''' This key is typed String, so, unlike the Object-typed keys above, the lookup is resolved at
    ''' compile time.
    ''' </summary>
    Private Shared _SupRoleStudentsShowPrimaryId As String = "SupRoleStudentsShowPrimaryId"
    ''' <summary>
    ''' The Show values below are independent keys. Setting SupRoleStudentsShowPrimaryId leaves
    ''' SupRoleStudentsShowStudentId, SupRoleStudentsShowPID and the others unchanged.
    ''' </summary>
    Public Shared Property SupRoleStudentsShowPrimaryId() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsShowPrimaryId) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsShowPrimaryId).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsShowPrimaryId) = value
        End Set
    End Property

    Private Shared _SupRoleStudentsShowStudentId As String = "SupRoleStudentsShowStudentId"
    ''' <summary>
    ''' With the String-typed key, the lookup resolves to the String overload of the Session indexer
    ''' at compile time, so a name lookup is made here regardless of Option Strict.
    ''' </summary>
    Public Shared Property SupRoleStudentsShowStudentId() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsShowStudentId) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsShowStudentId).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsShowStudentId) = value
        End Set
    End Property

    Private Shared _SupRoleStudentsShowPID As String = "SupRoleStudentsShowPID"
    ''' <summary>
    ''' SupRoleStudentsShowPID returns whatever text was stored. The class does not interpret it, so
    ''' the meaning of each value is fixed only by the code that sets and reads it.
    ''' </summary>
    Public Shared Property SupRoleStudentsShowPID() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsShowPID) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsShowPID).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsShowPID) = value
        End Set
    End Property

    Private Shared _SupRoleStudentsShowBadgeNo As String = "SupRoleStudentsShowBadgeNo"
    ''' <summary>
    ''' If SupRoleStudentsShowBadgeNo was never set, the getter returns "". A display check that
    ''' needs an explicit value therefore hides the item by default.
    ''' </summary>
    Public Shared Property SupRoleStudentsShowBadgeNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsShowBadgeNo) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsShowBadgeNo).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsShowBadgeNo) = value
        End Set
    End Property

    Private Shared _SupRoleStudentsShowSSNo As String = "SupRoleStudentsShowSSNo"
    ''' <summary>
    ''' SupRoleStudentsShowSSNo is held as text in session memory for as long as the session lives.
    ''' Abandoning the session removes it together with all the other values.
    ''' </summary>
    Public Shared Property SupRoleStudentsShowSSNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleStudentsShowSSNo) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleStudentsShowSSNo).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleStudentsShowSSNo) = value
        End Set
    End Property

    Private Shared _SupRoleModifyStudentDetails As String = "SupRoleModifyStudentDetails"
    ''' <summary>
    ''' SupRoleModifyStudentDetails and the other SupRoleModifyStudent values are separate keys. A
    ''' caller granting all of them must set each one.
    ''' </summary>
    Public Shared Property SupRoleModifyStudentDetails() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleModifyStudentDetails) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleModifyStudentDetails).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleModifyStudentDetails) = value
        End Set
    End Property

    Private Shared _SupRoleModifyStudentFirearm As String = "SupRoleModifyStudentFirearm"
    ''' <summary>
    ''' No value here is derived from another. SupRoleModifyStudentFirearm reads exactly what was
    ''' last written under its own key.
    ''' </summary>
    Public Shared Property SupRoleModifyStudentFirearm() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleModifyStudentFirearm) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleModifyStudentFirearm).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleModifyStudentFirearm) = value
        End Set
    End Property

    Private Shared _SupRoleModifyStudentOrganization As String = "SupRoleModifyStudentOrganization"
    ''' <summary>
    ''' SupRoleModifyStudentOrganization is a different slot from SupRoleOrganization. The two can
    ''' hold different values at the same time.
    ''' </summary>
    Public Shared Property SupRoleModifyStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleModifyStudentOrganization) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleModifyStudentOrganization).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleModifyStudentOrganization) = value
        End Set
    End Property

    Private Shared _SupRoleModifyLoginPassword As String = "SupRoleModifyLoginPassword"
    ''' <summary>
    ''' This property stores only the text given to its setter under "SupRoleModifyLoginPassword".
    ''' It holds whatever value the caller chooses for that key and does nothing else with it.
    ''' </summary>
    Public Shared Property SupRoleModifyLoginPassword() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleModifyLoginPassword) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleModifyLoginPassword).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleModifyLoginPassword) = value
        End Set
    End Property

    Private Shared _SupRoleAddPicture As String = "SupRoleAddPicture"
    ''' <summary>
    ''' SupRoleAddPicture follows the same read path: test for Nothing, then return the stored
    ''' object's text.
    ''' </summary>
    Public Shared Property SupRoleAddPicture() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleAddPicture) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleAddPicture).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleAddPicture) = value
        End Set
    End Property

    Private Shared _SupRoleAddSupportingResource As String = "SupRoleAddSupportingResource"
    ''' <summary>
    ''' SupRoleAddSupportingResource and SupRoleRemoveSupportingResource are paired by name only.
    ''' The class sets neither from the other.
    ''' </summary>
    Public Shared Property SupRoleAddSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleAddSupportingResource) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleAddSupportingResource).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleAddSupportingResource) = value
        End Set
    End Property

    Private Shared _SupRoleRemoveSupportingResource As String = "SupRoleRemoveSupportingResource"
    ''' <summary>
    ''' Reading SupRoleRemoveSupportingResource during a request without session state throws. Pages
    ''' that check it must have session access enabled.
    ''' </summary>
    Public Shared Property SupRoleRemoveSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleRemoveSupportingResource) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleRemoveSupportingResource).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleRemoveSupportingResource) = value
        End Set
    End Property

    Private Shared _SupRoleAddEmploymentRecord As String = "SupRoleAddEmploymentRecord"
    ''' <summary>
    ''' SupRoleAddEmploymentRecord accepts any string. A caller that uses "1" for granted and
    ''' another that uses "True" would disagree unless they agree on one form.
    ''' </summary>
    Public Shared Property SupRoleAddEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleAddEmploymentRecord) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleAddEmploymentRecord).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleAddEmploymentRecord) = value
        End Set
    End Property

    Private Shared _SupRoleRemoveEmploymentRecord As String = "SupRoleRemoveEmploymentRecord"
    ''' <summary>
    ''' SupRoleRemoveEmploymentRecord reads "" until set, so a remove action gated on a non-empty
    ''' value is off by default in each new session.
    ''' </summary>
    Public Shared Property SupRoleRemoveEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleRemoveEmploymentRecord) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleRemoveEmploymentRecord).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleRemoveEmploymentRecord) = value
        End Set
    End Property

    Private Shared _SupRoleResources As Object = "SupRoleResources"
    ''' <summary>
    ''' SupRoleResources and its Add and Delete companions use Object-typed keys holding their
    ''' names, so each is found by name in the session.
    ''' </summary>
    Public Shared Property SupRoleResources() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleResources) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleResources).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleResources) = value
        End Set
    End Property

    Private Shared _SupRoleResourcesAdd As Object = "SupRoleResourcesAdd"
    ''' <summary>
    ''' Example: SupRoleResourcesAdd = "1" stores the String "1". A later read finds it non-Nothing
    ''' and returns "1" through ToString.
    ''' </summary>
    Public Shared Property SupRoleResourcesAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleResourcesAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleResourcesAdd).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleResourcesAdd) = value
        End Set
    End Property

    Private Shared _SupRoleResourcesModify As Object = "upRoleResourcesModify"
    Public Shared Property SupRoleResourcesModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleResourcesModify) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleResourcesModify).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleResourcesModify) = value
        End Set
    End Property

    Private Shared _SupRoleResourcesDelete As Object = "SupRoleResourcesDelete"
    ''' <summary>
    ''' SupRoleResourcesDelete is independent of SupRoleResources. Code that wants both checked must
    ''' read both.
    ''' </summary>
    Public Shared Property SupRoleResourcesDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleResourcesDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleResourcesDelete).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleResourcesDelete) = value
        End Set
    End Property

    Private Shared _SupRoleCatalog As Object = "SupRoleCatalog"
    ''' <summary>
    ''' SupRoleCatalog and the SupRoleCatalog values that follow are separate slots, and none of
    ''' them is set as a side effect of another.
    ''' </summary>
    Public Shared Property SupRoleCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCatalog) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCatalog).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCatalog) = value
        End Set
    End Property

    Private Shared _SupRoleCatalogDelete As Object = "SupRoleCatalogDelete"
    ''' <summary>
    ''' Since the getter never returns Nothing, a caller testing SupRoleCatalogDelete with
    ''' String.IsNullOrEmpty gets the same answer as testing for "".
    ''' </summary>
    Public Shared Property SupRoleCatalogDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCatalogDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCatalogDelete).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCatalogDelete) = value
        End Set
    End Property

    Private Shared _SupRoleCatalogLive As Object = "SupRoleCatalogLive"
    ''' <summary>
    ''' SupRoleCatalogLive is per session. It is not shared with other users even though the key
    ''' field itself is Shared.
    ''' </summary>
    Public Shared Property SupRoleCatalogLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCatalogLive) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCatalogLive).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCatalogLive) = value
        End Set
    End Property

    Private Shared _SupRoleCatalogProperties As Object = "SupRoleCatalogProperties"
    ''' <summary>
    ''' Values stored directly by other code under "SupRoleCatalogProperties" are returned as their
    ''' ToString text, so storing a non-String there changes what callers see.
    ''' </summary>
    Public Shared Property SupRoleCatalogProperties() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCatalogProperties) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCatalogProperties).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCatalogProperties) = value
        End Set
    End Property

    Private Shared _SupRoleCatalogAddCatalog As Object = "SupRoleCatalogAddCatalog"
    ''' <summary>
    ''' The repeated word in SupRoleCatalogAddCatalog is part of the key, so direct Session access
    ''' must use the same text to reach this slot.
    ''' </summary>
    Public Shared Property SupRoleCatalogAddCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCatalogAddCatalog) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCatalogAddCatalog).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCatalogAddCatalog) = value
        End Set
    End Property

    Private Shared _SupRoleApprove As Object = "SupRoleApprove"
    ''' <summary>
    ''' SupRoleApprove holds one value per session. Changing it affects only checks made by this
    ''' user's later reads.
    ''' </summary>
    Public Shared Property SupRoleApprove() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleApprove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleApprove).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleApprove) = value
        End Set
    End Property

    Private Shared _SupRoleEnroll As Object = "SupRoleEnroll"
    ''' <summary>
    ''' SupRoleEnroll, SupRoleEnrollAdd and SupRoleEnrollRemove are three keys. None of them is
    ''' derived from the others.
    ''' </summary>
    Public Shared Property SupRoleEnroll() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleEnroll) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleEnroll).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleEnroll) = value
        End Set
    End Property

    Private Shared _SupRoleEnrollAdd As Object = "SupRoleEnrollAdd"
    ''' <summary>
    ''' If SupRoleEnrollAdd has never been set, the first read returns "" and leaves the session
    ''' untouched.
    ''' </summary>
    Public Shared Property SupRoleEnrollAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleEnrollAdd) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleEnrollAdd).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleEnrollAdd) = value
        End Set
    End Property

    Private Shared _SupRoleEnrollRemove As Object = "SupRoleEnrollRemove"
    ''' <summary>
    ''' Setting SupRoleEnrollRemove to Nothing or "" makes it read as "", the same as in a fresh
    ''' session.
    ''' </summary>
    Public Shared Property SupRoleEnrollRemove() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleEnrollRemove) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleEnrollRemove).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleEnrollRemove) = value
        End Set
    End Property

    Private Shared _SupRoleTranscripts As Object = "SupRoleTranscripts"
    ''' <summary>
    ''' SupRoleTranscripts is unrelated to RoleReportStudentTranscripts. They are kept under
    ''' different keys.
    ''' </summary>
    Public Shared Property SupRoleTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleTranscripts).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleTranscripts) = value
        End Set
    End Property

    Private Shared _SupRoleDiscuss As Object = "SupRoleDiscuss"
    ''' <summary>
    ''' SupRoleDiscuss returns the stored text exactly. The class applies no default other than ""
    ''' for a missing value.
    ''' </summary>
    Public Shared Property SupRoleDiscuss() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleDiscuss) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleDiscuss).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleDiscuss) = value
        End Set
    End Property

    Private Shared _SupRoleHome As Object = "SupRoleHome"
    ''' <summary>
    ''' SupRoleHome, like every property in this class, fails with NullReferenceException when read
    ''' outside a request with session state.
    ''' </summary>
    Public Shared Property SupRoleHome() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleHome) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleHome).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleHome) = value
        End Set
    End Property

    Private Shared _SupRoleCurriculum As Object = "SupRoleCurriculum"
    ''' <summary>
    ''' SupRoleCurriculum and SupRoleCurriculumDelete are separate keys. Granting view does not
    ''' imply delete.
    ''' </summary>
    Public Shared Property SupRoleCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCurriculum) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCurriculum).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCurriculum) = value
        End Set
    End Property

    Private Shared _SupRoleCurriculumDelete As Object = "SupRoleCurriculumDelete"
    ''' <summary>
    ''' Example: if SupRoleCurriculumDelete holds "1" and the session then expires, the next read
    ''' returns "", so delete checks fail until the value is set again.
    ''' </summary>
    Public Shared Property SupRoleCurriculumDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCurriculumDelete) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCurriculumDelete).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCurriculumDelete) = value
        End Set
    End Property

    ''' <summary>
    ''' The value comes back exactly as it was stored, with no trimming or case change. Callers
    ''' comparing it must match the exact text that was written.
    ''' </summary>
    Private Shared _SupRoleFTO As String = "SupRoleFTO"
    ''' <summary>
    ''' SupRoleFTO reads its own key. Only the text stored there decides what callers see.
    ''' </summary>
    Public Shared Property SupRoleFTO() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleFTO) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleFTO).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleFTO) = value
        End Set
    End Property

    Private Shared _SupRoleCreate As String = "SupRoleCreate"
    ''' <summary>
    ''' SupRoleCreate accepts any string and keeps it as written, so callers must agree on the
    ''' values they store and test for.
    ''' </summary>
    Public Shared Property SupRoleCreate() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleCreate) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleCreate).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleCreate) = value
        End Set
    End Property
    Private Shared _SupRoleUploadCourse As String = "SupRoleUploadCourse"
    ''' <summary>
    ''' SupRoleUploadCourse reads "" in a new session. An upload check that needs an explicit value
    ''' stays off until it is set.
    ''' </summary>
    Public Shared Property SupRoleUploadCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleUploadCourse) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleUploadCourse).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleUploadCourse) = value
        End Set
    End Property

    ''' <summary>
    ''' The policy properties below each use their own key, so granting one policy action does not
    ''' set any other.
    ''' </summary>
    Private Shared _SupRoleViewPolicy As String = "SupRoleViewPolicy"
    ''' <summary>
    ''' Example: with SupRoleViewPolicy = "1" and nothing else set, SupRoleAddPolicy still reads ""
    ''' because its slot was never written.
    ''' </summary>
    Public Shared Property SupRoleViewPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleViewPolicy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleViewPolicy).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleViewPolicy) = value
        End Set
    End Property
    Private Shared _SupRoleAddPolicy As String = "SupRoleAddPolicy"
    ''' <summary>
    ''' SupRoleAddPolicy follows the same empty-on-missing rule. Code granting several policy
    ''' actions must assign each property.
    ''' </summary>
    Public Shared Property SupRoleAddPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleAddPolicy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleAddPolicy).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleAddPolicy) = value
        End Set
    End Property
    Private Shared _SupRoleDeletePolicy As String = "SupRoleDeletePolicy"
    ''' <summary>
    ''' Setting SupRoleDeletePolicy to Nothing clears only this key, and the getter then returns "".
    ''' </summary>
    Public Shared Property SupRoleDeletePolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleDeletePolicy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleDeletePolicy).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleDeletePolicy) = value
        End Set
    End Property
    Private Shared _SupRoleModifyPolicy As String = "SupRoleModifyPolicy"
    ''' <summary>
    ''' SupRoleModifyPolicy returns stored text unchanged, so the same value must be written and
    ''' compared by every caller.
    ''' </summary>
    Public Shared Property SupRoleModifyPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleModifyPolicy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleModifyPolicy).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleModifyPolicy) = value
        End Set
    End Property
    Private Shared _SupRoleUploadPolicy As String = "SupRoleUploadPolicy"
    ''' <summary>
    ''' SupRoleUploadPolicy lives only in session state. It is lost when the session ends and must
    ''' be set again for the next session.
    ''' </summary>
    Public Shared Property SupRoleUploadPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleUploadPolicy) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleUploadPolicy).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleUploadPolicy) = value
        End Set
    End Property
    ''' <summary>
    ''' The survey properties each use their own key too. Clearing one leaves the others unchanged.
    ''' </summary>
    Private Shared _SupRoleViewSurvey As String = "SupRoleViewSurvey"
    ''' <summary>
    ''' Example: SupRoleViewSurvey = "1" stores "1" under "SupRoleViewSurvey". A later read in the
    ''' same session returns "1", while the other survey values stay "".
    ''' </summary>
    Public Shared Property SupRoleViewSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleViewSurvey) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleViewSurvey).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleViewSurvey) = value
        End Set
    End Property
    Private Shared _SupRoleAddSurvey As String = "SupRoleAddSurvey"
    ''' <summary>
    ''' SupRoleAddSurvey uses a String-typed key, so the lookup is resolved at compile time.
    ''' </summary>
    Public Shared Property SupRoleAddSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleAddSurvey) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleAddSurvey).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleAddSurvey) = value
        End Set
    End Property
    Private Shared _SupRoleDeleteSurvey As String = "SupRoleDeleteSurvey"
    ''' <summary>
    ''' SupRoleDeleteSurvey holds any text without checking it, and a missing value reads as "".
    ''' </summary>
    Public Shared Property SupRoleDeleteSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleDeleteSurvey) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleDeleteSurvey).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleDeleteSurvey) = value
        End Set
    End Property
    Private Shared _SupRoleModifySurvey As String = "SupRoleModifySurvey"
    ''' <summary>
    ''' SupRoleModifySurvey is read fresh from the session on each access. A change made earlier in
    ''' the request shows immediately.
    ''' </summary>
    Public Shared Property SupRoleModifySurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleModifySurvey) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleModifySurvey).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleModifySurvey) = value
        End Set
    End Property
    Private Shared _SupRoleUploadSurvey As String = "SupRoleUploadSurvey"
    ''' <summary>
    ''' SupRoleUploadSurvey is the last survey value. Like every other property here, it needs
    ''' HttpContext.Current and its Session to be available.
    ''' </summary>
    Public Shared Property SupRoleUploadSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_SupRoleUploadSurvey) Is Nothing Then
                Return String.Empty
            Else
                Return System.Web.HttpContext.Current.Session(_SupRoleUploadSurvey).ToString()
            End If
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_SupRoleUploadSurvey) = value
        End Set
    End Property
#End Region

End Class
