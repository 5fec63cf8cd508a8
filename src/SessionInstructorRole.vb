Imports Microsoft.VisualBasic

''' <summary>
''' Each permission of the signed-in instructor's role lives in its own ASP.NET session entry,
''' keyed by the names below. Every property reads and writes HttpContext.Current.Session.
''' Callers outside a request, or on a page or handler without session state, get a
''' NullReferenceException from HttpContext.Current or from Session. The values last only as
''' long as the session does. Nothing in this class clears them all at once. Loading a different
''' role must set or blank every property, or a permission from the earlier role stays in force.
''' </summary>
Public Class SessionInstructorRole
    ''' <summary>
    ''' This key is "RoleId", not "InstRoleId" like the pattern of the other keys. Any other
    ''' code that reads or writes Session("RoleId") shares this slot with InstRoleId. Renaming
    ''' either side would split them.
    ''' </summary>
    Shared _InstRoleId As String = "RoleId"
    ''' <summary>
    ''' The key text is the field name without its leading underscore. Apart from "RoleId", every
    ''' key field in this class follows that rule, so a property's session key can be read straight
    ''' from its name.
    ''' </summary>
    Shared _InstRoleOrganization As String = "InstRoleOrganization"
    ''' <summary>
    ''' The key fields are Shared but not ReadOnly, and they act as constants. Assigning one at
    ''' run time would redirect its property for every user in the application domain, not just
    ''' the current session. Renaming a key's text makes values stored under the old name read
    ''' as empty, for example after a deployment with the session still alive.
    ''' </summary>
    Shared _InstRoleStudents As String = "InstRoleStudents"
    ''' <summary>
    ''' Each getter and setter looks this field up on every access. Changing the string here
    ''' therefore moves InstRoleStudentsAdd to a new session slot for all later calls, because
    ''' nothing holds on to the old key.
    ''' </summary>
    Shared _InstRoleStudentsAdd As String = "InstRoleStudentsAdd"
    ''' <summary>
    ''' ASP.NET's built-in session collection matches keys without regard to case. Other code using
    ''' "instrolestudentsmodify" or any other casing of this text shares this entry, so keys must
    ''' stay unique ignoring case.
    ''' </summary>
    Shared _InstRoleStudentsModify As String = "InstRoleStudentsModify"
    ''' <summary>
    ''' Student delete is stored apart from student modify. A role may carry a delete value while
    ''' the modify key reads empty, and the properties report each one exactly as stored.
    ''' </summary>
    Shared _InstRoleStudentsDelete As String = "InstRoleStudentsDelete"
    ''' <summary>
    ''' The five Show keys share the "InstRoleStudentsShow" prefix only by name. Nothing in this
    ''' class enumerates keys by prefix, so each one is written and read only through its own
    ''' property.
    ''' </summary>
    Shared _InstRoleStudentsShowPrimaryId As String = "InstRoleStudentsShowPrimaryId"
    ''' <summary>
    ''' "InstRoleStudentsShowStudentId" is a different key from "InstRoleStudentsShowPrimaryId"
    ''' above. The two identifiers are gated by separate entries even though both names end in "Id".
    ''' </summary>
    Shared _InstRoleStudentsShowStudentId As String = "InstRoleStudentsShowStudentId"
    Shared _InstRoleStudentsShowPID As String = "InstRoleStudentsShowPID"
    ''' <summary>
    ''' Badge-number display has its own key. Blanking it does not affect "InstRoleStudentsShowPID"
    ''' or any other Show entry.
    ''' </summary>
    Shared _InstRoleStudentsShowBadgeNo As String = "InstRoleStudentsShowBadgeNo"
    Shared _InstRoleStudentsShowSSNo As String = "InstRoleStudentsShowSSNo"
    ''' <summary>
    ''' The Modify student keys drop the "Students" segment that the keys above use. A text search
    ''' for "InstRoleStudents" will not find "InstRoleModifyStudentDetails" or its neighbours.
    ''' </summary>
    Shared _InstRoleModifyStudentDetails As String = "InstRoleModifyStudentDetails"
    Shared _InstRoleModifyStudentFirearm As String = "InstRoleModifyStudentFirearm"
    Shared _InstRoleModifyStudentOrganization As String = "InstRoleModifyStudentOrganization"
    Shared _InstRoleModifyLoginPassword As String = "InstRoleModifyLoginPassword"
    ''' <summary>
    ''' "InstRoleAddSupportingResource" and "InstRoleRemoveSupportingResource" differ only in the
    ''' verb. They are separate entries, and blanking one leaves the other unchanged.
    ''' </summary>
    Shared _InstRoleAddPicture As String = "InstRoleAddPicture"
    Shared _InstRoleAddSupportingResource As String = "InstRoleAddSupportingResource"
    Shared _InstRoleRemoveSupportingResource As String = "InstRoleRemoveSupportingResource"
    ''' <summary>
    ''' Employment-record add and remove keys put the verb before the noun, the same order as the
    ''' policy and survey keys. The enrollment keys put it last.
    ''' </summary>
    Shared _InstRoleAddEmploymentRecord As String = "InstRoleAddEmploymentRecord"
    Shared _InstRoleRemoveEmploymentRecord As String = "InstRoleRemoveEmploymentRecord"

    ''' <summary>
    ''' Resource permissions follow the same rule as the student ones. Each key is a separate
    ''' flag, and no property checks one against another. For instance, InstRoleResourcesAdd can
    ''' be non-empty while InstRoleResources is empty. Any ordering between a section flag and
    ''' its add, modify or delete flags belongs to the callers.
    ''' </summary>
    Shared _InstRoleResources As String = "InstRoleResources"
    ''' <summary>
    ''' The resource add, delete and modify getters each read only their own key. None of them
    ''' consults "InstRoleResources" before returning its value.
    ''' </summary>
    Shared _InstRoleResourcesAdd As String = "InstRoleResourcesAdd"
    ''' <summary>
    ''' Delete is declared before modify here, but field order has no effect on storage, since each
    ''' property names its own field directly.
    ''' </summary>
    Shared _InstRoleResourcesDelete As String = "InstRoleResourcesDelete"
    Shared _InstRoleResourcesModify As String = "InstRoleResourcesModify"

    ''' <summary>
    ''' Catalog, enrollment, curriculum, policy and survey keys. As above, each is independent
    ''' text, and a parent flag implies nothing about its children here.
    ''' </summary>
    Shared _InstRoleCatalog As String = "InstRoleCatalog"
    Shared _InstRoleCatalogDelete As String = "InstRoleCatalogDelete"
    ''' <summary>
    ''' "InstRoleCatalogLive" begins with "InstRoleCatalog", but session lookups match whole keys.
    ''' Writing InstRoleCatalog never changes this entry, and the reverse also holds.
    ''' </summary>
    Shared _InstRoleCatalogLive As String = "InstRoleCatalogLive"
    Shared _InstRoleCatalogProperties As String = "InstRoleCatalogProperties"
    ''' <summary>
    ''' The key text repeats the word Catalog. Other code that reads the session directly must use
    ''' exactly "InstRoleCatalogAddCatalog"; a shorter name such as "InstRoleCatalogAdd" would be a
    ''' separate entry that nothing here writes.
    ''' </summary>
    Shared _InstRoleCatalogAddCatalog As String = "InstRoleCatalogAddCatalog"
    ''' <summary>
    ''' "InstRoleLive" sits among the catalog keys in the source, but it has no "InstRoleCatalog"
    ''' prefix and is read by its own property only.
    ''' </summary>
    Shared _InstRoleLive As String = "InstRoleLive"
    Shared _InstRoleEnroll As String = "InstRoleEnroll"
    ''' <summary>
    ''' Enrollment add and remove keys put the verb after "InstRoleEnroll", while the policy and
    ''' survey keys put it before the noun. Code building key names by pattern must follow each
    ''' group's own order.
    ''' </summary>
    Shared _InstRoleEnrollAdd As String = "InstRoleEnrollAdd"
    ''' <summary>
    ''' "InstRoleEnrollRemove" uses the word Remove, where the student, resource, catalog and
    ''' curriculum keys use Delete. Any code spelling these keys must keep each one's own wording.
    ''' </summary>
    Shared _InstRoleEnrollRemove As String = "InstRoleEnrollRemove"
    Shared _InstRoleTranscripts As String = "InstRoleTranscripts"
    Shared _InstRoleEvaluations As String = "InstRoleEvaluations"
    ''' <summary>
    ''' This general reports key carries the "InstRole" prefix, while the per-report keys further
    ''' down do not. A prefix search for report permissions has to cover both "InstRoleReports" and
    ''' "RoleReport".
    ''' </summary>
    Shared _InstRoleReports As String = "InstRoleReports"
    Shared _InstRoleDiscuss As String = "InstRoleDiscuss"
    ''' <summary>
    ''' The discuss and home keys are plain section entries with no add, modify or delete partners
    ''' in this class.
    ''' </summary>
    Shared _InstRoleHome As String = "InstRoleHome"
    Shared _InstRoleCurriculum As String = "InstRoleCurriculum"
    ''' <summary>
    ''' Delete is the only curriculum action with its own key. The class declares no curriculum add
    ''' or modify keys, so those actions have no session entry of their own here.
    ''' </summary>
    Shared _InstRoleCurriculumDelete As String = "InstRoleCurriculumDelete"
    Shared _InstRoleFTO As String = "InstRoleFTO"
    Shared _InstRoleCreate As String = "InstRoleCreate"
    ''' <summary>
    ''' Course upload has its own key, separate from "InstRoleCreate", so a role can be given either
    ''' value without the other.
    ''' </summary>
    Shared _InstRoleUploadCourse As String = "InstRoleUploadCourse"
    Shared _InstRoleViewPolicy As String = "InstRoleViewPolicy"
    ''' <summary>
    ''' Policy keys put the action before the noun, in the order view, add, delete, modify, upload.
    ''' The survey keys below repeat the same five actions with "Survey" in place of "Policy".
    ''' </summary>
    Shared _InstRoleAddPolicy As String = "InstRoleAddPolicy"
    Shared _InstRoleDeletePolicy As String = "InstRoleDeletePolicy"
    Shared _InstRoleModifyPolicy As String = "InstRoleModifyPolicy"
    ''' <summary>
    ''' Policy upload is separate from "InstRoleUploadCourse". Allowing one kind of upload sets
    ''' nothing for the other.
    ''' </summary>
    Shared _InstRoleUploadPolicy As String = "InstRoleUploadPolicy"
    Shared _InstRoleViewSurvey As String = "InstRoleViewSurvey"
    ''' <summary>
    ''' "InstRoleAddSurvey" and "InstRoleAddPolicy" differ only in the noun and are unrelated
    ''' entries, so an action granted on policies grants nothing on surveys.
    ''' </summary>
    Shared _InstRoleAddSurvey As String = "InstRoleAddSurvey"
    Shared _InstRoleDeleteSurvey As String = "InstRoleDeleteSurvey"
    Shared _InstRoleModifySurvey As String = "InstRoleModifySurvey"
    ''' <summary>
    ''' "InstRoleUploadSurvey" is the last key with the "InstRole" prefix; the report keys that
    ''' follow drop it.
    ''' </summary>
    Shared _InstRoleUploadSurvey As String = "InstRoleUploadSurvey"
    ''' <summary>
    ''' The report keys have no "InstRole" prefix. Any other session code that uses the same
    ''' names, such as "RoleReportCustom", reads and writes the same entries. Keep these names
    ''' unique across the application's session keys.
    ''' </summary>
    Shared _RoleReportCustom = "RoleReportCustom"
    ''' <summary>
    ''' Each report key backs the RoleReport property of the same name. Reading
    ''' Session("RoleReportAllCourses") directly gives the same text as RoleReportAllCourses, except
    ''' that a direct read can return Nothing where the property returns an empty string.
    ''' </summary>
    Shared _RoleReportAllCourses = "RoleReportAllCourses"
    Shared _RoleReportSpecificStudent = "RoleReportSpecificStudent"
    ''' <summary>
    ''' "RoleReportOrganizationLevel", "RoleReportOrganizationFilters" and
    ''' "RoleReportOrganizationSummary" share wording but are three entries. Setting one leaves the
    ''' other two as they were.
    ''' </summary>
    Shared _RoleReportOrganizationLevel = "RoleReportOrganizationLevel"
    Shared _RoleReportLiveClass = "RoleReportLiveClass"
    ''' <summary>
    ''' The key is spelled "Listof" with no space. Because session keys ignore case,
    ''' "RoleReportListOfCertificates" would reach the same entry, but "RoleReportList of
    ''' Certificates" would not.
    ''' </summary>
    Shared _RoleReportListofCertificates = "RoleReportListofCertificates"
    ''' <summary>
    ''' "RoleReportRequirements" is a single entry; no other key in this class mentions
    ''' requirements.
    ''' </summary>
    Shared _RoleReportRequirements = "RoleReportRequirements"
    ''' <summary>
    ''' Certifications and decertifications are two keys. A role can hold a value for one and an
    ''' empty string for the other.
    ''' </summary>
    Shared _RoleReportCertifications = "RoleReportCertifications"
    Shared _RoleReportDecertifications = "RoleReportDecertifications"
    Shared _RoleReportListofCurriculums = "RoleReportListofCurriculums"
    ''' <summary>
    ''' "RoleReportCurriculumActivity" and "RoleReportActivity" both end in "Activity", but lookups
    ''' match whole keys, so neither value stands in for the other.
    ''' </summary>
    Shared _RoleReportCurriculumActivity = "RoleReportCurriculumActivity"
    ''' <summary>
    ''' "RoleReportContent" is read only through RoleReportContent; the create and upload keys above
    ''' do not affect it.
    ''' </summary>
    Shared _RoleReportContent = "RoleReportContent"
    ''' <summary>
    ''' "RoleReportRoles" is its own entry and is unrelated to the "RoleId" slot that InstRoleId
    ''' uses.
    ''' </summary>
    Shared _RoleReportRoles = "RoleReportRoles"
    Shared _RoleReportOrganizationFilters = "RoleReportOrganizationFilters"
    ''' <summary>
    ''' Only "RoleReportLoginAttempts" starts with "RoleReportLogin"; "RoleReportStudentLogins" does
    ''' not, so one prefix will not find both login report keys.
    ''' </summary>
    Shared _RoleReportStudentLogins = "RoleReportStudentLogins"
    Shared _RoleReportLoginAttempts = "RoleReportLoginAttempts"
    Shared _RoleReportEquipment = "RoleReportEquipment"
    ''' <summary>
    ''' This key is separate from "InstRoleTranscripts". The transcript report permission and the
    ''' transcript section permission are set and read independently.
    ''' </summary>
    Shared _RoleReportStudentTranscripts = "RoleReportStudentTranscripts"
    Shared _RoleReportAttendance = "RoleReportAttendance"
    Shared _RoleReportActivity = "RoleReportActivity"
    Shared _RoleReportCompliance = "RoleReportCompliance"
    Shared _RoleReportDigitalSignature = "RoleReportDigitalSignature"
    ''' <summary>
    ''' "RoleReportCertificate", "RoleReportClassCertificate" and "RoleReportListofCertificates" are
    ''' three entries; setting the first sets neither of the others.
    ''' </summary>
    Shared _RoleReportCertificate = "RoleReportCertificate"
    Shared _RoleReportClassCertificate = "RoleReportClassCertificate"
    ''' <summary>
    ''' "RoleReportCourse", "RoleReportSingleCourse" and "RoleReportAllCourses" are distinct whole
    ''' keys, and a value under one is not read by the others.
    ''' </summary>
    Shared _RoleReportCourse = "RoleReportCourse"
    Shared _RoleReportSingleCourse = "RoleReportSingleCourse"
    ''' <summary>
    ''' "RoleReportStudent" is the start of several keys below, but lookups match the whole key.
    ''' Writing this entry touches none of the student organization, hierarchy, department or
    ''' section entries.
    ''' </summary>
    Shared _RoleReportStudent = "RoleReportStudent"
    Shared _RoleReportStudentOrganization = "RoleReportStudentOrganization"
    Shared _RoleReportStudentHierarchy = "RoleReportStudentHierarchy"
    Shared _RoleReportStudentDepartment = "RoleReportStudentDepartment"
    Shared _RoleReportStudentSection = "RoleReportStudentSection"
    ''' <summary>
    ''' This is the last report key. The fields in this class hold only key names; the permission
    ''' values themselves live in each user's session.
    ''' </summary>
    Shared _RoleReportOrganizationSummary = "RoleReportOrganizationSummary"

    ''' <summary>
    ''' Every property below has this same shape. The getter turns a missing entry into
    ''' String.Empty, and the setter stores the given text as is. A caller cannot tell "never
    ''' set" from "set to empty". So whatever test a page applies, an unset permission and an
    ''' explicitly blank one behave the same.
    ''' </summary>
    Public Shared Property RoleReportCustom() As String
        Get
            ' The check comes before ToString because a missing session entry returns Nothing,
            ' and calling ToString on it would throw. The same is true when Nothing was stored
            ' through the setter: the entry exists, but its value is Nothing, so it also reads
            ' back as empty.
            If System.Web.HttpContext.Current.Session(_RoleReportCustom) Is Nothing Then
                ' Returning String.Empty rather than Nothing lets callers use members such as
                ' Length or Trim on the result directly. For example, RoleReportCustom.Length is 0
                ' when the entry is missing.
                Return String.Empty
            End If
            ' The setter only ever stores a String. Other code using the same key could store
            ' another type, and ToString would turn it into text. For example, an Integer 1
            ' reads back as "1" and a Boolean True as "True". A check against a fixed string
            ' must match that form.
            Return System.Web.HttpContext.Current.Session(_RoleReportCustom).ToString()
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing does not remove the key. It stores a null value, which the
            ' getter reports as String.Empty. With out-of-process session state, the stored
            ' value must be serializable, and a String always is.
            System.Web.HttpContext.Current.Session(_RoleReportCustom) = value
        End Set
    End Property
    ''' <summary>
    ''' Trace: assigning "X" stores "X" under "RoleReportAllCourses". The next read in the same
    ''' session finds a non-Nothing entry and returns "X", with no trimming and no change of case.
    ''' </summary>
    Public Shared Property RoleReportAllCourses() As String
        Get
            ' HttpContext.Current and the session lookup are evaluated here and again on the
            ' return line; nothing is held between the two reads.
            If System.Web.HttpContext.Current.Session(_RoleReportAllCourses) Is Nothing Then
                Return String.Empty
            End If
            ' When the entry is a String, ToString returns that same text, so the caller receives
            ' exactly what the setter was given.
            Return System.Web.HttpContext.Current.Session(_RoleReportAllCourses).ToString()
        End Get
        Set(ByVal value As String)
            ' Text made of spaces, such as " ", is stored and returned as is. A caller test with
            ' String.IsNullOrEmpty treats it as set, while one that trims first treats it as
            ' empty.
            System.Web.HttpContext.Current.Session(_RoleReportAllCourses) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportSpecificStudent reads a different key from RoleReportStudent. Granting one leaves
    ''' the other at whatever the session held before.
    ''' </summary>
    Public Shared Property RoleReportSpecificStudent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent).ToString()
        End Get
        Set(ByVal value As String)
            ' The indexer assignment creates the entry the first time and overwrites it
            ' afterwards. There is no separate add step, so writing the same value twice still
            ' leaves one entry.
            System.Web.HttpContext.Current.Session(_RoleReportSpecificStudent) = value
        End Set
    End Property
    Public Shared Property RoleReportOrganizationLevel() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationLevel) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportLiveClass is fed by its own key only; values in InstRoleLive or
    ''' InstRoleCatalogLive never show up here.
    ''' </summary>
    Public Shared Property RoleReportLiveClass() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportLiveClass) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportLiveClass).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportLiveClass) = value
        End Set
    End Property
    ''' <summary>
    ''' The property name keeps the same lower-case "of" as its key "RoleReportListofCertificates",
    ''' so name and key stay in step.
    ''' </summary>
    Public Shared Property RoleReportListofCertificates() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportListofCertificates) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportListofCertificates).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportListofCertificates) = value
        End Set
    End Property
    ''' <summary>
    ''' Callers comparing the result with VB's = operator get a case-sensitive match under the
    ''' default Option Compare Binary, so a stored "yes" does not equal "Yes".
    ''' </summary>
    Public Shared Property RoleReportRequirements() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportRequirements) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportRequirements).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportRequirements) = value
        End Set
    End Property
    Public Shared Property RoleReportCertifications() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCertifications) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportCertifications).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCertifications) = value
        End Set
    End Property
    Public Shared Property RoleReportDecertifications() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportDecertifications) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportDecertifications).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportDecertifications) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportListofCurriculums is unrelated to InstRoleCurriculum. A role may be allowed this
    ''' report while the curriculum section flag reads empty, or the other way round.
    ''' </summary>
    Public Shared Property RoleReportListofCurriculums() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportListofCurriculums) = value
        End Set
    End Property
    Public Shared Property RoleReportCurriculumActivity() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCurriculumActivity) = value
        End Set
    End Property
    Public Shared Property RoleReportContent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportContent) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportContent).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportContent) = value
        End Set
    End Property
    ''' <summary>
    ''' This getter returns report permission text, not a role id; which role is loaded is read
    ''' through InstRoleId.
    ''' </summary>
    Public Shared Property RoleReportRoles() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportRoles) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportRoles).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportRoles) = value
        End Set
    End Property
    Public Shared Property RoleReportOrganizationFilters() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationFilters) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportStudentLogins and RoleReportLoginAttempts come from two entries, so a page that
    ''' offers both reports needs two property reads.
    ''' </summary>
    Public Shared Property RoleReportStudentLogins() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentLogins) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudentLogins).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentLogins) = value
        End Set
    End Property
    Public Shared Property RoleReportLoginAttempts() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportLoginAttempts) = value
        End Set
    End Property
    ''' <summary>
    ''' The result is a String and never Nothing, so RoleReportEquipment = "" and
    ''' String.IsNullOrEmpty(RoleReportEquipment) give the same answer.
    ''' </summary>
    Public Shared Property RoleReportEquipment() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportEquipment) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportEquipment).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportEquipment) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportStudentTranscripts and InstRoleTranscripts are two properties on two keys. A page
    ''' that checks only one of them sees nothing of the other.
    ''' </summary>
    Public Shared Property RoleReportStudentTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentTranscripts) = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to String.Empty and setting it to Nothing both read back as empty. In both
    ''' cases the entry stays in the session until the session ends or other code removes it.
    ''' </summary>
    Public Shared Property RoleReportAttendance() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportAttendance) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportAttendance).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportAttendance) = value
        End Set
    End Property
    Public Shared Property RoleReportActivity() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportActivity) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportActivity).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportActivity) = value
        End Set
    End Property
    Public Shared Property RoleReportCompliance() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCompliance) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportCompliance).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCompliance) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: a caller sets RoleReportDigitalSignature = "A" in one request. A later request of
    ''' the same session reads "A", because the value is held by the session and not by this class.
    ''' </summary>
    Public Shared Property RoleReportDigitalSignature() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportDigitalSignature) = value
        End Set
    End Property
    Public Shared Property RoleReportCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCertificate) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportCertificate).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCertificate) = value
        End Set
    End Property
    Public Shared Property RoleReportClassCertificate() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportClassCertificate) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportClassCertificate).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportClassCertificate) = value
        End Set
    End Property
    Public Shared Property RoleReportCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportCourse) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportCourse).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportCourse) = value
        End Set
    End Property
    Public Shared Property RoleReportSingleCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportSingleCourse) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportSingleCourse).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportSingleCourse) = value
        End Set
    End Property
    Public Shared Property RoleReportStudent() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudent) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudent).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudent) = value
        End Set
    End Property
    ''' <summary>
    ''' Organization, hierarchy, department and section report permissions are four separate keys.
    ''' No getter falls back to another, so an empty section value stays empty even when the
    ''' department value holds text.
    ''' </summary>
    Public Shared Property RoleReportStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentOrganization) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentHierarchy() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentHierarchy) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentDepartment() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentDepartment) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentSection() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportStudentSection) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportStudentSection).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportStudentSection) = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the report properties. The InstRoleId property that follows has the same shape and
    ''' differs only in using the "RoleId" key.
    ''' </summary>
    Public Shared Property RoleReportOrganizationSummary() As String
        Get
            If System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_RoleReportOrganizationSummary) = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the shared "RoleId" entry (see the key above). An empty result means no role id is
    ''' in this session, or that an empty string was stored.
    ''' </summary>
    Public Shared Property InstRoleId() As String
        Get
            ' Example: after a caller stores "12" through the setter, this check finds a String
            ' and the next line returns "12". Before any store it returns "", which callers can
            ' test with String.IsNullOrEmpty.
            If System.Web.HttpContext.Current.Session(_InstRoleId) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleId).ToString()
        End Get
        Set(ByVal value As String)
            ' Writing here replaces whatever any other code stored under "RoleId", whatever its
            ' type. After the assignment the entry holds the String given, or Nothing.
            System.Web.HttpContext.Current.Session(_InstRoleId) = value
        End Set
    End Property
    ''' <summary>
    ''' Same read rule as the rest: a missing entry gives empty text, never Nothing.
    ''' </summary>
    Public Shared Property InstRoleOrganization() As String
        Get
            ' Nothing links this value to InstRoleId. If a caller writes only one of them, the two
            ' can come from different role loads.
            If System.Web.HttpContext.Current.Session(_InstRoleOrganization) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleOrganization).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' Student-record permissions. Each one is read per call from the session, so a change made
    ''' by the setter is seen by the next read in the same session. A change made for one user's
    ''' session is never seen by another session.
    ''' </summary>
    Public Shared Property InstRoleStudents() As String
        Get
            ' The getter neither parses nor validates the text. "Y", "1" and "True" all come back
            ' exactly as stored, and deciding what counts as granted is left to the caller.
            If System.Web.HttpContext.Current.Session(_InstRoleStudents) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudents).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudents) = value
        End Set
    End Property
    ''' <summary>
    ''' InstRoleStudentsAdd is read without regard to InstRoleStudents, so a page that needs both
    ''' must read both properties.
    ''' </summary>
    Public Shared Property InstRoleStudentsAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsAdd) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsAdd).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsAdd) = value
        End Set
    End Property
    Public Shared Property InstRoleStudentsModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsModify) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsModify).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsModify) = value
        End Set
    End Property
    Public Shared Property InstRoleStudentsDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsDelete) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsDelete).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' The Show* properties (primary id, student id, PID, badge number, SS number) each gate
    ''' one identifier separately. Clearing one leaves the others as they were.
    ''' </summary>
    Public Shared Property InstRoleStudentsShowPrimaryId() As String
        Get
            ' Example: storing "" here while InstRoleStudentsShowStudentId holds "Y" makes this
            ' getter return "" and that one return "Y" in the same request.
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsShowPrimaryId) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsShowPrimaryId).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsShowPrimaryId) = value
        End Set
    End Property
    Public Shared Property InstRoleStudentsShowStudentId() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsShowStudentId) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsShowStudentId).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsShowStudentId) = value
        End Set
    End Property
    ''' <summary>
    ''' The key ends in upper-case "PID". Because session keys ignore case, code writing
    ''' "InstRoleStudentsShowPid" elsewhere reaches the same entry.
    ''' </summary>
    Public Shared Property InstRoleStudentsShowPID() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsShowPID) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsShowPID).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsShowPID) = value
        End Set
    End Property
    ''' <summary>
    ''' Example: InstRoleStudentsShowBadgeNo = "" followed by a read returns "", the same result as
    ''' a session where this key was never written.
    ''' </summary>
    Public Shared Property InstRoleStudentsShowBadgeNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsShowBadgeNo) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsShowBadgeNo).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsShowBadgeNo) = value
        End Set
    End Property
    Public Shared Property InstRoleStudentsShowSSNo() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleStudentsShowSSNo) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleStudentsShowSSNo).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleStudentsShowSSNo) = value
        End Set
    End Property
    ''' <summary>
    ''' The Modify* and Add/Remove record properties are separate from InstRoleStudentsModify.
    ''' Setting one does not set or clear the others.
    ''' </summary>
    Public Shared Property InstRoleModifyStudentDetails() As String
        Get
            ' InstRoleModifyStudentDetails is independent of the Show properties. A role can be
            ' allowed to modify details while every Show getter returns "".
            If System.Web.HttpContext.Current.Session(_InstRoleModifyStudentDetails) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleModifyStudentDetails).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleModifyStudentDetails) = value
        End Set
    End Property
    Public Shared Property InstRoleModifyStudentFirearm() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleModifyStudentFirearm) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleModifyStudentFirearm).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleModifyStudentFirearm) = value
        End Set
    End Property
    ''' <summary>
    ''' This is a permission entry on its own key and is distinct from InstRoleOrganization, which
    ''' holds the role's organization text; neither property reads the other.
    ''' </summary>
    Public Shared Property InstRoleModifyStudentOrganization() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleModifyStudentOrganization) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleModifyStudentOrganization).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleModifyStudentOrganization) = value
        End Set
    End Property
    Public Shared Property InstRoleModifyLoginPassword() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleModifyLoginPassword) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleModifyLoginPassword).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleModifyLoginPassword) = value
        End Set
    End Property
    Public Shared Property InstRoleAddPicture() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleAddPicture) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleAddPicture).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleAddPicture) = value
        End Set
    End Property
    ''' <summary>
    ''' Adding and removing supporting resources are read by two properties. A page offering both
    ''' actions needs two reads, and the two may differ.
    ''' </summary>
    Public Shared Property InstRoleAddSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleAddSupportingResource) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleAddSupportingResource).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleAddSupportingResource) = value
        End Set
    End Property
    Public Shared Property InstRoleRemoveSupportingResource() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleRemoveSupportingResource) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleRemoveSupportingResource).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleRemoveSupportingResource) = value
        End Set
    End Property
    Public Shared Property InstRoleAddEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleAddEmploymentRecord) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleAddEmploymentRecord).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleAddEmploymentRecord) = value
        End Set
    End Property
    Public Shared Property InstRoleRemoveEmploymentRecord() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleRemoveEmploymentRecord) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleRemoveEmploymentRecord).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleRemoveEmploymentRecord) = value
        End Set
    End Property
    ''' <summary>
    ''' Resource permissions. Same get/set behaviour as above.
    ''' </summary>
    Public Shared Property InstRoleResources() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleResources) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleResources).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleResources) = value
        End Set
    End Property
    Public Shared Property InstRoleResourcesAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleResourcesAdd) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleResourcesAdd).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleResourcesAdd) = value
        End Set
    End Property
    Public Shared Property InstRoleResourcesDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleResourcesDelete) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleResourcesDelete).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleResourcesDelete) = value
        End Set
    End Property
    Public Shared Property InstRoleResourcesModify() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleResourcesModify) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleResourcesModify).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleResourcesModify) = value
        End Set
    End Property
    ''' <summary>
    ''' Catalog permissions. InstRoleCatalogLive and InstRoleLive use different keys,
    ''' "InstRoleCatalogLive" and "InstRoleLive", and do not affect each other.
    ''' </summary>
    Public Shared Property InstRoleCatalog() As String
        Get
            ' InstRoleCatalog returns only its own text. The delete, live, properties and
            ' add-catalog getters below return theirs whatever this one holds.
            If System.Web.HttpContext.Current.Session(_InstRoleCatalog) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCatalog).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCatalog) = value
        End Set
    End Property
    Public Shared Property InstRoleCatalogDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCatalogDelete) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCatalogDelete).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCatalogDelete) = value
        End Set
    End Property
    Public Shared Property InstRoleCatalogLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCatalogLive) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCatalogLive).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCatalogLive) = value
        End Set
    End Property
    Public Shared Property InstRoleCatalogProperties() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCatalogProperties) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCatalogProperties).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCatalogProperties) = value
        End Set
    End Property
    Public Shared Property InstRoleCatalogAddCatalog() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCatalogAddCatalog) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCatalogAddCatalog).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCatalogAddCatalog) = value
        End Set
    End Property
    Public Shared Property InstRoleLive() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleLive) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleLive).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleLive) = value
        End Set
    End Property
    ''' <summary>
    ''' Enrollment permissions. InstRoleEnroll, InstRoleEnrollAdd and InstRoleEnrollRemove are
    ''' three separate entries.
    ''' </summary>
    Public Shared Property InstRoleEnroll() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleEnroll) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleEnroll).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleEnroll) = value
        End Set
    End Property
    ''' <summary>
    ''' Enroll add reads only "InstRoleEnrollAdd". With InstRoleEnroll empty and this entry set, the
    ''' getter still returns the stored text.
    ''' </summary>
    Public Shared Property InstRoleEnrollAdd() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleEnrollAdd) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleEnrollAdd).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleEnrollAdd) = value
        End Set
    End Property
    Public Shared Property InstRoleEnrollRemove() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleEnrollRemove) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleEnrollRemove).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleEnrollRemove) = value
        End Set
    End Property
    Public Shared Property InstRoleTranscripts() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleTranscripts) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleTranscripts).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleTranscripts) = value
        End Set
    End Property
    Public Shared Property InstRoleEvaluations() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleEvaluations) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleEvaluations).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleEvaluations) = value
        End Set
    End Property
    ''' <summary>
    ''' InstRoleReports has its own key, "InstRoleReports", separate from the RoleReport*
    ''' entries. Setting it does not set any single report permission, and the reverse is also
    ''' true.
    ''' </summary>
    Public Shared Property InstRoleReports() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleReports) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleReports).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleReports) = value
        End Set
    End Property
    Public Shared Property InstRoleDiscuss() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleDiscuss) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleDiscuss).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleDiscuss) = value
        End Set
    End Property
    ''' <summary>
    ''' Home has its own key like every other section, so an empty result is possible even after a
    ''' role is loaded; what an empty value means is for the caller to decide.
    ''' </summary>
    Public Shared Property InstRoleHome() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleHome) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleHome).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleHome) = value
        End Set
    End Property
    ''' <summary>
    ''' Curriculum permissions. InstRoleCurriculumDelete is stored apart from
    ''' InstRoleCurriculum.
    ''' </summary>
    Public Shared Property InstRoleCurriculum() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCurriculum) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCurriculum).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCurriculum) = value
        End Set
    End Property
    Public Shared Property InstRoleCurriculumDelete() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCurriculumDelete) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCurriculumDelete).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCurriculumDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' InstRoleFTO uses the key "InstRoleFTO" as written. Its getter names the field twice and its
    ''' setter once, so a new property copied from this one must change the field in all three
    ''' places.
    ''' </summary>
    Public Shared Property InstRoleFTO() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleFTO) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleFTO).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleFTO) = value
        End Set
    End Property
    ''' <summary>
    ''' InstRoleCreate and InstRoleUploadCourse are separate entries; storing a value in one leaves
    ''' the other unchanged.
    ''' </summary>
    Public Shared Property InstRoleCreate() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleCreate) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleCreate).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleCreate) = value
        End Set
    End Property
    Public Shared Property InstRoleUploadCourse() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleUploadCourse) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleUploadCourse).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleUploadCourse) = value
        End Set
    End Property
    ''' <summary>
    ''' Policy permissions: view, add, delete, modify and upload, each under its own key.
    ''' </summary>
    Public Shared Property InstRoleViewPolicy() As String
        Get
            ' Policy view is read on its own. InstRoleAddPolicy and the other policy getters do
            ' not check it before returning their text.
            If System.Web.HttpContext.Current.Session(_InstRoleViewPolicy) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleViewPolicy).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleViewPolicy) = value
        End Set
    End Property
    Public Shared Property InstRoleAddPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleAddPolicy) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleAddPolicy).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleAddPolicy) = value
        End Set
    End Property
    Public Shared Property InstRoleDeletePolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleDeletePolicy) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleDeletePolicy).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleDeletePolicy) = value
        End Set
    End Property
    Public Shared Property InstRoleModifyPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleModifyPolicy) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleModifyPolicy).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleModifyPolicy) = value
        End Set
    End Property
    Public Shared Property InstRoleUploadPolicy() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleUploadPolicy) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleUploadPolicy).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleUploadPolicy) = value
        End Set
    End Property
    ''' <summary>
    ''' Survey permissions: view, add, delete, modify and upload, each under its own key, with
    ''' the same empty-when-unset reading.
    ''' </summary>
    Public Shared Property InstRoleViewSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleViewSurvey) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleViewSurvey).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleViewSurvey) = value
        End Set
    End Property
    Public Shared Property InstRoleAddSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleAddSurvey) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleAddSurvey).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleAddSurvey) = value
        End Set
    End Property
    Public Shared Property InstRoleDeleteSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleDeleteSurvey) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleDeleteSurvey).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleDeleteSurvey) = value
        End Set
    End Property
    Public Shared Property InstRoleModifySurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleModifySurvey) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleModifySurvey).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleModifySurvey) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the last survey action and the last property. The class has no member that lists or
    ''' copies these properties, so any bulk handling must name each property one by one.
    ''' </summary>
    Public Shared Property InstRoleUploadSurvey() As String
        Get
            If System.Web.HttpContext.Current.Session(_InstRoleUploadSurvey) Is Nothing Then
                Return String.Empty
            End If
            Return System.Web.HttpContext.Current.Session(_InstRoleUploadSurvey).ToString()
        End Get
        Set(ByVal value As String)
            System.Web.HttpContext.Current.Session(_InstRoleUploadSurvey) = value
        End Set
    End Property
End Class
