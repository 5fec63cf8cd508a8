Imports System.Web


''' <summary>
''' Holds the administrator's permissions in the current user's session, one entry per permission,
''' behind Shared properties. Shared applies only to the key names. The values are stored in
''' HttpContext.Current.Session, so each browser session has its own set and users never see each
''' other's values. Every property needs a live request with session state enabled. Outside a
''' request, HttpContext.Current is Nothing, and on a handler without session state Session is
''' Nothing; either way any get or set throws a NullReferenceException.
''' </summary>
Public Class SessionAdminRole
    ''' <summary>
    ''' Each field holds the session key for one property, and the property uses the string, not the
    ''' field name. Renaming a field changes nothing stored. Editing a string orphans whatever was
    ''' saved under the old text until the session ends. The frm prefix on some keys is part of the
    ''' key and must stay as written. Every key must be distinct, here and against any other entry
    ''' the site puts in the same session, or two settings will overwrite each other.
    ''' </summary>
    Private Shared _RoleId As String = "RoleId"
    ''' <summary>
    ''' The Boolean property RoleOrganization reads and writes this key, so the entry under
    ''' "frmRoleOrganization" holds a boxed Boolean while every other key in this class holds a
    ''' String. Code that copies, compares or clears entries by key has to keep that one entry's
    ''' type as it is.
    ''' </summary>
    Private Shared _RoleOrganization As String = "frmRoleOrganization"
    ''' <summary>
    ''' Lookups match the whole key, so "frmRoleStudents" and the longer keys that begin with it,
    ''' such as "frmRoleStudentsAdd" or "frmRoleStudentsCopyTranscripts", are separate entries.
    ''' Setting RoleStudents leaves every RoleStudents... property reading whatever it held before.
    ''' </summary>
    Private Shared _RoleStudents As String = "frmRoleStudents"
    Private Shared _RoleStudentsCopyTranscripts As String = "frmRoleStudentsCopyTranscripts"
    ''' <summary>
    ''' "frmRoleStudentsSecurity" is a separate entry from the other student keys. Nothing in this
    ''' class links it to RoleStudents, so a value written to one never shows up when the other is
    ''' read.
    ''' </summary>
    Private Shared _RoleStudentsSecurity As String = "frmRoleStudentsSecurity"
    ''' <summary>
    ''' These fields are Shared and not ReadOnly, so one copy serves every request in the
    ''' application. Assigning new text to any of them at run time would redirect that property for
    ''' every user's session at once, not just for the current one.
    ''' </summary>
    Private Shared _RoleCatalog As String = "frmRoleCatalog"
    ''' <summary>
    ''' Shared field initializers run before the class is first used, so every key already holds its
    ''' text when the first property is read. No setup call is needed before reading or writing a
    ''' permission.
    ''' </summary>
    Private Shared _RoleCatalogProperties As String = "frmRoleCatalogProperties"
    Private Shared _RoleCatalogDelete As String = "frmRoleCatalogDelete"
    ''' <summary>
    ''' "frmRoleCatalogLive" differs from "RoleLive" (used by RoleLive) and from "RoleEnrollLive"
    ''' (used by RoleEnrollLive). The three permissions are stored and read independently, even
    ''' though their names share a word.
    ''' </summary>
    Private Shared _RoleCatalogLive As String = "frmRoleCatalogLive"
    Private Shared _RoleCatalogAddCatalog As String = "frmRoleCatalogAddCatalog"
    ''' <summary>
    ''' "frmRoleCertificateBulkDelete" and "frmRoleCertificateDelete" (used by
    ''' RoleCertificateDelete) differ only in the middle of the text, so they are two entries.
    ''' Editing this text to drop "Bulk" would merge them, and both properties would then read and
    ''' write the same value.
    ''' </summary>
    Private Shared _RoleCertificateBulkDelete As String = "frmRoleCertificateBulkDelete"
    ''' <summary>
    ''' The same holds for "frmRoleCertificateBulkIssue" against "frmRoleCertificateIssue". For
    ''' example, after RoleCertificateBulkIssue is set to "Y", RoleCertificateIssue still returns
    ''' String.Empty until it is written on its own.
    ''' </summary>
    Private Shared _RoleCertificateBulkIssue As String = "frmRoleCertificateBulkIssue"
    ''' <summary>
    ''' This key has no frm prefix, while its three companions below do ("frmRoleResourcesAdd" and
    ''' the rest). A search of the session for keys starting with "frmRoleResources" finds only
    ''' those three and misses this one.
    ''' </summary>
    Private Shared _RoleResources As String = "RoleResources"
    Private Shared _RoleResourcesAdd As String = "frmRoleResourcesAdd"
    Private Shared _RoleResourcesModify As String = "frmRoleResourcesModify"
    Private Shared _RoleResourcesDelete As String = "frmRoleResourcesDelete"
    ''' <summary>
    ''' "RoleApprove" and "frmRoleEnrollApprove" are distinct keys for RoleApprove and
    ''' RoleEnrollApprove. Neither property reads the other's entry, so each has to be set
    ''' separately.
    ''' </summary>
    Private Shared _RoleApprove As String = "RoleApprove"
    ''' <summary>
    ''' "RoleEnroll" is the leading text of "RoleEnrollOnline", "RoleEnrollLive" and
    ''' "RoleEnrollCurriculum". Matching is on the whole key, though, so these four entries never
    ''' overlap, and setting RoleEnroll grants none of the other three.
    ''' </summary>
    Private Shared _RoleEnroll As String = "RoleEnroll"
    Private Shared _RoleEnrollOnline As String = "RoleEnrollOnline"
    Private Shared _RoleEnrollLive As String = "RoleEnrollLive"
    Private Shared _RoleEnrollCurriculum As String = "RoleEnrollCurriculum"
    ''' <summary>
    ''' The Open variants add both a frm prefix and an Open suffix to their base keys. For example,
    ''' RoleEnrollOnline uses "RoleEnrollOnline" while RoleEnrollOnlineOpen uses
    ''' "frmRoleEnrollOnlineOpen", so the two are stored apart.
    ''' </summary>
    Private Shared _RoleEnrollOnlineOpen As String = "frmRoleEnrollOnlineOpen"
    Private Shared _RoleEnrollLiveOpen As String = "frmRoleEnrollLiveOpen"
    Private Shared _RoleEnrollCurriculumOpen As String = "frmRoleEnrollCurriculumOpen"
    Private Shared _RoleEnrollApprove As String = "frmRoleEnrollApprove"
    Private Shared _RoleClassroom As String = "frmRoleClassroom"
    Private Shared _RoleStudentsAdd As String = "frmRoleStudentsAdd"
    Private Shared _RoleStudentsModify As String = "frmRoleStudentsModify"
    Private Shared _RoleStudentsDelete As String = "frmRoleStudentsDelete"
    ''' <summary>
    ''' RoleStudentsAssignRole stores its value under this key only. Writing RoleId neither sets nor
    ''' clears it.
    ''' </summary>
    Private Shared _RoleStudentsAssignRole As String = "frmRoleStudentsAssignRole"
    ''' <summary>
    ''' Each Show key is read on its own. Setting RoleStudentsShowPID to "Y" leaves
    ''' RoleStudentsShowBadgeNo, RoleStudentsShowStudentId and RoleStudentsShowPrimaryId returning
    ''' String.Empty until each of them is written too.
    ''' </summary>
    Private Shared _RoleStudentsShowPrimaryId As String = "frmRoleStudentsShowPrimaryId"
    Private Shared _RoleStudentsShowStudentId As String = "frmRoleStudentsShowStudentId"
    Private Shared _RoleStudentsShowPID As String = "frmRoleStudentsShowPID"
    Private Shared _RoleStudentsShowBadgeNo As String = "frmRoleStudentsShowBadgeNo"
    ''' <summary>
    ''' Unlike the four Show keys above it, this one has no frm prefix. Code that collects the Show
    ''' entries by the prefix "frmRoleStudentsShow" will not see it.
    ''' </summary>
    Private Shared _RoleStudentsShowSSNo As String = "RoleStudentsShowSSNo"
    ''' <summary>
    ''' "RoleModifyStudentDetails", "RoleModifyStudentFirearm" and "RoleModifyStudentOrganization"
    ''' share a stem but are whole, distinct keys. Each of the three properties holds its own value.
    ''' </summary>
    Private Shared _RoleModifyStudentDetails As String = "RoleModifyStudentDetails"
    Private Shared _RoleModifyStudentFirearm As String = "RoleModifyStudentFirearm"
    Private Shared _RoleModifyStudentOrganization As String = "RoleModifyStudentOrganization"
    Private Shared _RoleModifyLoginPassword As String = "RoleModifyLoginPassword"
    ''' <summary>
    ''' The Add and Remove pairs below, such as "RoleAddSupportingResource" and
    ''' "RoleRemoveSupportingResource", are separate entries. Writing one member of a pair changes
    ''' nothing that the other returns.
    ''' </summary>
    Private Shared _RoleAddPicture As String = "RoleAddPicture"
    Private Shared _RoleAddSupportingResource As String = "RoleAddSupportingResource"
    Private Shared _RoleRemoveSupportingResource As String = "RoleRemoveSupportingResource"
    Private Shared _RoleAddEmploymentRecord As String = "RoleAddEmploymentRecord"
    Private Shared _RoleRemoveEmploymentRecord As String = "RoleRemoveEmploymentRecord"
    ''' <summary>
    ''' These keys have no As clause, so they are Object fields holding a String. Passing them to
    ''' Session.Item needs an implicit narrowing conversion to String, which compiles only under
    ''' Option Strict Off. Adding As String makes no difference at run time.
    ''' </summary>
    Private Shared _RoleCurriculum = "RoleCurriculum"
    ''' <summary>
    ''' "RoleCurriculum" is the leading text of "RoleCurriculumDelete", yet lookups match the whole
    ''' key. RoleCurriculum and RoleCurriculumDelete therefore read separate entries.
    ''' </summary>
    Private Shared _RoleCurriculumDelete = "RoleCurriculumDelete"
    Private Shared _RoleCompetence = "RoleCompetence"
    ''' <summary>
    ''' At run time each of these Object fields still holds a String. The session entry it addresses
    ''' is named by that text, exactly as with the As String keys around it.
    ''' </summary>
    Private Shared _RoleLive = "RoleLive"
    ''' <summary>
    ''' "frmRoleCertificate" is the leading text of the four keys after it, but matching is on the
    ''' whole key. Setting RoleCertificate does not set RoleCertificateAdd, RoleCertificateDelete,
    ''' RoleCertificateAssigned or RoleCertificateIssue.
    ''' </summary>
    Private Shared _RoleCertificate As String = "frmRoleCertificate"
    Private Shared _RoleCertificateAdd As String = "frmRoleCertificateAdd"
    Private Shared _RoleCertificateDelete As String = "frmRoleCertificateDelete"
    Private Shared _RoleCertificateAssigned As String = "frmRoleCertificateAssigned"
    Private Shared _RoleCertificateIssue As String = "frmRoleCertificateIssue"
    ''' <summary>
    ''' "RoleTranscripts" differs from "frmRoleStudentsCopyTranscripts" and from
    ''' "RoleReportStudentTranscripts". The three properties share no storage, even though their
    ''' keys share a word.
    ''' </summary>
    Private Shared _RoleTranscripts = "RoleTranscripts"
    Private Shared _RoleEvaluations = "RoleEvaluations"
    Private Shared _RoleAnalysis = "RoleAnalysis"
    ''' <summary>
    ''' "RoleReports" shares the leading "RoleReport" with every key in the report block below, but
    ''' equals none of them. RoleReports therefore carries no value for any report property, and
    ''' each report permission must be written on its own.
    ''' </summary>
    Private Shared _RoleReports = "RoleReports"
    Private Shared _RoleReimburse As String = "frmRoleReimburse"
    Private Shared _RoleSupervisor As String = "frmRoleSupervisor"
    Private Shared _RoleInstructor As String = "frmRoleInstructor"
    Private Shared _RoleCosts As String = "frmRoleCosts"
    Private Shared _RoleImportExport As String = "frmRoleImportExport"
    Private Shared _RoleNews As String = "frmRoleNews"
    Private Shared _RoleDiscuss As String = "frmRoleDiscuss"
    ''' <summary>
    ''' The field name reads RoleeMail, but the key text is "frmRoleEmail". ASP.NET compares session
    ''' keys without regard to case, so a new key that differs from this one only in letter case
    ''' would share its entry rather than get a new one.
    ''' </summary>
    Private Shared _RoleeMail As String = "frmRoleEmail"
    ''' <summary>
    ''' "RoleSetup", "RoleFTO" and "RoleCreate" are also declared without As String. They behave
    ''' like the curriculum and report keys, and their properties follow the same rules.
    ''' </summary>
    Private Shared _RoleSetup = "RoleSetup"
    Private Shared _RoleFTO = "RoleFTO"
    Private Shared _RoleCreate = "RoleCreate"
    ''' <summary>
    ''' Every key in this block begins with "AdminRole", which none of the Role or frmRole keys do.
    ''' No key here can equal a key declared above.
    ''' </summary>
    Private Shared _AdminRoleUploadCourse As String = "AdminRoleUploadCourse"
    ''' <summary>
    ''' View, Add, Delete, Modify and Upload for policies each get their own entry. Setting
    ''' AdminRoleViewPolicy leaves the other policy properties as they were.
    ''' </summary>
    Private Shared _AdminRoleViewPolicy As String = "AdminRoleViewPolicy"
    Private Shared _AdminRoleAddPolicy As String = "AdminRoleAddPolicy"
    Private Shared _AdminRoleDeletePolicy As String = "AdminRoleDeletePolicy"
    Private Shared _AdminRoleModifyPolicy As String = "AdminRoleModifyPolicy"
    Private Shared _AdminRoleUploadPolicy As String = "AdminRoleUploadPolicy"
    ''' <summary>
    ''' The survey keys mirror the policy keys with "Survey" in place of "Policy". Each survey
    ''' property stores apart from its policy counterpart; for example, AdminRoleAddSurvey and
    ''' AdminRoleAddPolicy never read each other's value.
    ''' </summary>
    Private Shared _AdminRoleViewSurvey As String = "AdminRoleViewSurvey"
    Private Shared _AdminRoleAddSurvey As String = "AdminRoleAddSurvey"
    Private Shared _AdminRoleDeleteSurvey As String = "AdminRoleDeleteSurvey"
    Private Shared _AdminRoleModifySurvey As String = "AdminRoleModifySurvey"
    Private Shared _AdminRoleUploadSurvey As String = "AdminRoleUploadSurvey"

    ''' <summary>
    ''' The report keys are also declared without As String, so the Option Strict Off note above
    ''' applies to all of them.
    ''' </summary>
    Private Shared _RoleReportCustom = "RoleReportCustom"
    ''' <summary>
    ''' "RoleReportAllCourses", "RoleReportCourse" and "RoleReportSingleCourse" are three distinct
    ''' keys. Each course report property is read and written independently.
    ''' </summary>
    Private Shared _RoleReportAllCourses = "RoleReportAllCourses"
    Private Shared _RoleReportSpecificStudent = "RoleReportSpecificStudent"
    Private Shared _RoleReportOrganizationLevel = "RoleReportOrganizationLevel"
    ''' <summary>
    ''' "RoleReportLiveClass" is unrelated in storage to "RoleLive" and "frmRoleCatalogLive".
    ''' Writing RoleLive does not change what RoleReportLiveClass returns.
    ''' </summary>
    Private Shared _RoleReportLiveClass = "RoleReportLiveClass"
    Private Shared _RoleReportListofCertificates = "RoleReportListofCertificates"
    Private Shared _RoleReportRequirements = "RoleReportRequirements"
    ''' <summary>
    ''' "RoleReportCertifications" and "RoleReportDecertifications" are separate whole keys. The
    ''' second contains most of the first's text, but no lookup ever matches a partial key.
    ''' </summary>
    Private Shared _RoleReportCertifications = "RoleReportCertifications"
    Private Shared _RoleReportDecertifications = "RoleReportDecertifications"
    Private Shared _RoleReportListofCurriculums = "RoleReportListofCurriculums"
    Private Shared _RoleReportCurriculumActivity = "RoleReportCurriculumActivity"
    Private Shared _RoleReportContent = "RoleReportContent"
    Private Shared _RoleReportRoles = "RoleReportRoles"
    ''' <summary>
    ''' "RoleReportOrganizationFilters", "RoleReportOrganizationLevel" and
    ''' "RoleReportOrganizationSummary" share the prefix "RoleReportOrganization". They are still
    ''' three entries, each needing its own write.
    ''' </summary>
    Private Shared _RoleReportOrganizationFilters = "RoleReportOrganizationFilters"
    Private Shared _RoleReportStudentLogins = "RoleReportStudentLogins"
    ''' <summary>
    ''' "RoleReportStudentLogins" and "RoleReportLoginAttempts" both mention logins but are distinct
    ''' keys. Their properties share nothing.
    ''' </summary>
    Private Shared _RoleReportLoginAttempts = "RoleReportLoginAttempts"
    Private Shared _RoleReportEquipment = "RoleReportEquipment"
    Private Shared _RoleReportStudentTranscripts = "RoleReportStudentTranscripts"
    Private Shared _RoleReportAttendance = "RoleReportAttendance"
    Private Shared _RoleReportActivity = "RoleReportActivity"
    Private Shared _RoleReportCompliance = "RoleReportCompliance"
    Private Shared _RoleReportDigitalSignature = "RoleReportDigitalSignature"
    ''' <summary>
    ''' "RoleReportCertificate", "RoleReportClassCertificate" and "RoleReportListofCertificates" are
    ''' three keys. A value written to RoleReportCertificate is not visible through the other two
    ''' properties.
    ''' </summary>
    Private Shared _RoleReportCertificate = "RoleReportCertificate"
    Private Shared _RoleReportClassCertificate = "RoleReportClassCertificate"
    Private Shared _RoleReportCourse = "RoleReportCourse"
    Private Shared _RoleReportSingleCourse = "RoleReportSingleCourse"
    ''' <summary>
    ''' "RoleReportStudent" is the leading text of several report keys, such as
    ''' "RoleReportStudentOrganization", "RoleReportStudentHierarchy" and
    ''' "RoleReportStudentTranscripts". Each is a separate entry, so RoleReportStudent governs none
    ''' of them.
    ''' </summary>
    Private Shared _RoleReportStudent = "RoleReportStudent"
    Private Shared _RoleReportStudentOrganization = "RoleReportStudentOrganization"
    Private Shared _RoleReportStudentHierarchy = "RoleReportStudentHierarchy"
    Private Shared _RoleReportStudentDepartment = "RoleReportStudentDepartment"
    Private Shared _RoleReportStudentSection = "RoleReportStudentSection"
    Private Shared _RoleReportOrganizationSummary = "RoleReportOrganizationSummary"

    ''' <summary>
    ''' Each report permission maps to exactly one session key. A key that was never set, or that
    ''' was set to Nothing, reads back as String.Empty, so callers never get Nothing from these
    ''' getters.
    ''' </summary>
    Public Shared Property RoleReportCustom As String
        Get
            ' The Nothing check must stay ahead of the ToString call below, because calling
            ' ToString on a missing entry throws a NullReferenceException. After the session times
            ' out or is abandoned, every entry is missing, so every permission reads as empty,
            ' just as if it had never been granted.
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCustom) Is Nothing) Then
                Return String.Empty
            Else
                ' The setter only ever stores a String, so ToString returns it unchanged. If other
                ' code wrote a different type under this key, the getter returns that object's
                ' ToString text instead.
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCustom).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Storing Nothing and storing "" both read back as String.Empty. Callers cannot tell a
            ' cleared permission from one that was never set, and should not try.
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCustom) = value
        End Set
    End Property
    ''' <summary>
    ''' Every string property below repeats the get and set pair of RoleReportCustom with only the
    ''' key field changed. When adding a permission, the getter's two lookups and the setter must
    ''' name the same field; otherwise the getter reads a different entry than the setter writes,
    ''' and the value set never comes back.
    ''' </summary>
    Public Shared Property RoleReportAllCourses As String
        Get
            ' Each getter looks up the key twice: once for the Nothing test and once for the
            ' value. Both lookups go to the same session collection within the request, so the
            ' result is the stored text unless something changes the entry between them.
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportAllCourses) Is Nothing) Then
                Return String.Empty
            Else
                ' Text comes back exactly as stored. " Y " keeps its spaces and "y" stays
                ' lowercase, so any comparison a caller makes against this value sees the raw
                ' text, with no trimming or case folding.
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportAllCourses).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Writing replaces the previous value for the rest of the session. A read later in the
            ' same request already returns the new text; for example, after setting "Y", the
            ' getter returns "Y" at once.
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportAllCourses) = value
        End Set
    End Property
    ''' <summary>
    ''' If other code calls Session.Remove with this key, the entry disappears, and the getter below
    ''' takes the Nothing branch and returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportSpecificStudent As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportSpecificStudent) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportSpecificStudent).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Under StateServer or SQLServer session modes the entry is serialized between
            ' requests. A String value serializes, and so does the Boolean stored by
            ' RoleOrganization.
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportSpecificStudent) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportOrganizationLevel and RoleReportOrganizationSummary use different keys. After
    ''' RoleReportOrganizationLevel = "Y", RoleReportOrganizationSummary still returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportOrganizationLevel As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationLevel) Is Nothing) Then
                ' Because the getter never returns Nothing, a caller can call Length or Trim on
                ' the result without a Nothing check. For an unset key, Length is 0 and
                ' String.IsNullOrEmpty returns True.
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationLevel).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationLevel) = value
        End Set
    End Property
    ''' <summary>
    ''' After RoleLive is set to "Y", this property still returns String.Empty, because
    ''' "RoleReportLiveClass" and "RoleLive" are different keys.
    ''' </summary>
    Public Shared Property RoleReportLiveClass As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportLiveClass) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportLiveClass).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The setter accepts any text without checking it, so a value of any length or content
            ' is stored whole and returned whole by the getter.
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportLiveClass) = value
        End Set
    End Property
    ''' <summary>
    ''' The key's lowercase "of" is part of the text, but session keys compare without regard to
    ''' case, so "RoleReportListOfCertificates" would reach this same entry.
    ''' </summary>
    Public Shared Property RoleReportListofCertificates As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportListofCertificates) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportListofCertificates).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportListofCertificates) = value
        End Set
    End Property
    ''' <summary>
    ''' If other code calls Session.Clear or Session.RemoveAll, every entry goes. Each string
    ''' property then returns String.Empty and RoleOrganization returns False until they are written
    ''' again.
    ''' </summary>
    Public Shared Property RoleReportRequirements As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportRequirements) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportRequirements).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportRequirements) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportCertifications and RoleReportDecertifications are set independently. Storing "Y"
    ''' in one leaves the other returning String.Empty.
    ''' </summary>
    Public Shared Property RoleReportCertifications As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCertifications) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCertifications).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCertifications) = value
        End Set
    End Property
    Public Shared Property RoleReportDecertifications As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportDecertifications) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportDecertifications).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportDecertifications) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportListofCurriculums has no link to RoleCurriculum. Their keys,
    ''' "RoleReportListofCurriculums" and "RoleCurriculum", are distinct entries.
    ''' </summary>
    Public Shared Property RoleReportListofCurriculums As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportListofCurriculums) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportListofCurriculums).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportListofCurriculums) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportCurriculumActivity and RoleReportActivity read different keys, so one can hold "Y"
    ''' while the other returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportCurriculumActivity As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCurriculumActivity) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCurriculumActivity).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCurriculumActivity) = value
        End Set
    End Property
    ''' <summary>
    ''' The getter performs a session lookup each time it is read. A caller that reads it inside a
    ''' loop repeats both lookups on every pass.
    ''' </summary>
    Public Shared Property RoleReportContent As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportContent) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportContent).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportContent) = value
        End Set
    End Property
    Public Shared Property RoleReportRoles As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportRoles) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportRoles).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportRoles) = value
        End Set
    End Property
    ''' <summary>
    ''' After Session.Abandon is called, these getters still return the old values for the rest of
    ''' the current request. The next request starts a new session in which every property reads as
    ''' empty or False.
    ''' </summary>
    Public Shared Property RoleReportOrganizationFilters As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationFilters) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationFilters).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationFilters) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportStudentLogins and RoleReportLoginAttempts are written separately. Setting one to
    ''' "Y" and the other to "" makes the first return "Y" and the second return String.Empty.
    ''' </summary>
    Public Shared Property RoleReportStudentLogins As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentLogins) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentLogins).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentLogins) = value
        End Set
    End Property
    ''' <summary>
    ''' HttpContext.Current is tied to the request's thread. Called from a thread-pool thread
    ''' started by Task.Run, it is Nothing, and this getter throws before reaching the Nothing test
    ''' on the entry.
    ''' </summary>
    Public Shared Property RoleReportLoginAttempts As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportLoginAttempts) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportLoginAttempts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportLoginAttempts) = value
        End Set
    End Property
    ''' <summary>
    ''' Storing "" here and never storing anything read the same. Code that needs a third state,
    ''' such as explicitly denied, cannot get it from this property.
    ''' </summary>
    Public Shared Property RoleReportEquipment As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportEquipment) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportEquipment).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportEquipment) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportStudentTranscripts and RoleTranscripts are different entries. A value written
    ''' through one is never returned by the other.
    ''' </summary>
    Public Shared Property RoleReportStudentTranscripts As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentTranscripts) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentTranscripts) = value
        End Set
    End Property
    ''' <summary>
    ''' The Is Nothing test covers both a key that was never added and a key whose value was set to
    ''' Nothing; in each case the getter returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportAttendance As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportAttendance) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportAttendance).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportAttendance) = value
        End Set
    End Property
    ''' <summary>
    ''' Within one session each key holds one value at a time. Writing "A" and then "B" leaves "B",
    ''' with no history kept.
    ''' </summary>
    Public Shared Property RoleReportActivity As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportActivity) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportActivity).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportActivity) = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here limits who may write the value. Any code running in the request can call this
    ''' setter and change what later reads in the session return.
    ''' </summary>
    Public Shared Property RoleReportCompliance As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCompliance) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCompliance).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCompliance) = value
        End Set
    End Property
    ''' <summary>
    ''' A stored value of "False" comes back as the text "False", not as a Boolean. Callers compare
    ''' strings with this property, never truth values.
    ''' </summary>
    Public Shared Property RoleReportDigitalSignature As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportDigitalSignature) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportDigitalSignature).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportDigitalSignature) = value
        End Set
    End Property
    ''' <summary>
    ''' If a boxed Boolean were stored under this key by other code, ToString would return "True" or
    ''' "False", and the getter would pass that text back.
    ''' </summary>
    Public Shared Property RoleReportCertificate As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCertificate) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCertificate).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCertificate) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportClassCertificate and RoleReportCertificate read separate keys, so after setting
    ''' RoleReportCertificate to "Y" this property still returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportClassCertificate As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportClassCertificate) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportClassCertificate).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportClassCertificate) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportCourse and RoleReportSingleCourse hold separate values; for example, "Y" and ""
    ''' can coexist, and each getter returns its own.
    ''' </summary>
    Public Shared Property RoleReportCourse As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCourse) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCourse).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportCourse) = value
        End Set
    End Property
    Public Shared Property RoleReportSingleCourse As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportSingleCourse) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportSingleCourse).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportSingleCourse) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportStudent does not cascade to the student report keys that begin with the same text.
    ''' After RoleReportStudent = "Y", RoleReportStudentSection still returns String.Empty.
    ''' </summary>
    Public Shared Property RoleReportStudent As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudent) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudent).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudent) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentOrganization As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentOrganization) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentOrganization).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' Each value lives for the session only. After a timeout this returns String.Empty, even if it
    ''' held "Y" moments before the session ended.
    ''' </summary>
    Public Shared Property RoleReportStudentHierarchy As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentHierarchy) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentHierarchy).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentHierarchy) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentDepartment As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentDepartment) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentDepartment).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentDepartment) = value
        End Set
    End Property
    Public Shared Property RoleReportStudentSection As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentSection) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentSection).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportStudentSection) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReportOrganizationSummary is the last report property, and it follows the same get and
    ''' set pair as RoleReportCustom.
    ''' </summary>
    Public Shared Property RoleReportOrganizationSummary As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationSummary) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationSummary).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReportOrganizationSummary) = value
        End Set
    End Property

    ''' <summary>
    ''' RoleId is kept as text and is neither parsed nor checked here. Setting it does not touch any
    ''' other key. When the role changes, each permission has to be written again, or it keeps the
    ''' value from the previous role.
    ''' </summary>
    Public Shared Property RoleId As String
        Get
            ' Because an unset RoleId reads as "", Integer.Parse on the result throws a
            ' FormatException in a fresh session. A caller that needs a number should test for
            ' empty first, or use Integer.TryParse, which returns False for "".
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleId) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleId).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The text is stored exactly as given, so "012" and "12" stay different values, and
            ' string comparisons against RoleId treat them as different roles.
            HttpContext.Current.Session.Item(SessionAdminRole._RoleId) = value
        End Set
    End Property
    ''' <summary>
    ''' This is the only Boolean permission. All the others are strings, where empty means not set.
    ''' </summary>
    Public Shared Property RoleOrganization As Boolean
        Get
            ' An unset entry, including every entry after the session ends, reads as False.
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleOrganization) Is Nothing) Then
                ' A fresh session and one where RoleOrganization was set to False both reach a
                ' False result. Code cannot use this getter to learn whether the value was ever
                ' written.
                Return False
            Else
                ' The Object from the session is converted to Boolean implicitly, which again
                ' relies on Option Strict Off. Through the setter the entry is always a boxed
                ' Boolean, so the conversion is direct. If other code stored text under this key,
                ' "True" and "False" would convert, numeric text converts to True when it is
                ' nonzero, and anything else throws an InvalidCastException.
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleOrganization)
            End If
        End Get
        Set(ByVal value As Boolean)
            ' This stores a boxed Boolean. A caller that wants the permission gone should set
            ' False; the getter also reports False for a key that was never written.
            HttpContext.Current.Session.Item(SessionAdminRole._RoleOrganization) = value
        End Set
    End Property


    ''' <summary>
    ''' From here on, every string permission follows the same rule as the report ones: the getter
    ''' returns String.Empty for a missing or Nothing entry, otherwise the stored text, and the
    ''' setter stores the value as given.
    ''' </summary>
    Public Shared Property RoleStudents As String
        Get
            ' RoleStudents reads only "frmRoleStudents". After RoleStudents = "Y",
            ' RoleStudentsAdd, RoleStudentsModify and RoleStudentsDelete still return String.Empty
            ' until they are each set.
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudents) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudents).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudents) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleStudentsCopyTranscripts has its own key and no link to RoleTranscripts or
    ''' RoleReportStudentTranscripts, so none of those writes reach it.
    ''' </summary>
    Public Shared Property RoleStudentsCopyTranscripts As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsCopyTranscripts) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsCopyTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsCopyTranscripts) = value
        End Set
    End Property
    ''' <summary>
    ''' A value written here is visible on later requests in the same session, not in other users'
    ''' sessions, because the session collection belongs to one browser session.
    ''' </summary>
    Public Shared Property RoleStudentsSecurity As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsSecurity) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsSecurity).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsSecurity) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleCatalog grants nothing to RoleCatalogProperties, RoleCatalogDelete, RoleCatalogLive or
    ''' RoleCatalogAddCatalog. Each is read from its own entry, so a caller must set them one by
    ''' one.
    ''' </summary>
    Public Shared Property RoleCatalog As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalog) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalog).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalog) = value
        End Set
    End Property
    ''' <summary>
    ''' The getter never reads RoleCatalog. If RoleCatalog is "" but this key holds "Y", the
    ''' property still returns "Y".
    ''' </summary>
    Public Shared Property RoleCatalogProperties As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogProperties) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogProperties).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogProperties) = value
        End Set
    End Property
    Public Shared Property RoleCatalogDelete As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogDelete) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleCatalogLive, RoleEnrollLive and RoleLive each return their own value. Setting one to "Y"
    ''' leaves the others unchanged.
    ''' </summary>
    Public Shared Property RoleCatalogLive As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogLive) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogLive) = value
        End Set
    End Property
    Public Shared Property RoleCatalogAddCatalog As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogAddCatalog) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogAddCatalog).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCatalogAddCatalog) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleCertificateBulkDelete and RoleCertificateDelete are separate. After
    ''' RoleCertificateDelete = "Y", this property still returns String.Empty.
    ''' </summary>
    Public Shared Property RoleCertificateBulkDelete As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateBulkDelete) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateBulkDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateBulkDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' After RoleCertificateIssue is set, RoleCertificateBulkIssue does not follow it, because each
    ''' reads its own key.
    ''' </summary>
    Public Shared Property RoleCertificateBulkIssue As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateBulkIssue) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateBulkIssue).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateBulkIssue) = value
        End Set
    End Property
    ''' <summary>
    ''' Its key, "RoleResources", lacks the frm prefix used by the three resource sub-permissions,
    ''' but the property works the same way as its frm-keyed neighbours.
    ''' </summary>
    Public Shared Property RoleResources As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleResources) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleResources).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleResources) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleResourcesAdd, RoleResourcesModify and RoleResourcesDelete are independent. A caller can
    ''' grant Add with "Y" while Delete still returns String.Empty.
    ''' </summary>
    Public Shared Property RoleResourcesAdd As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesAdd) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesAdd) = value
        End Set
    End Property
    Public Shared Property RoleResourcesModify As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesModify) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesModify).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesModify) = value
        End Set
    End Property
    Public Shared Property RoleResourcesDelete As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesDelete) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleResourcesDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleApprove is stored under "RoleApprove" only. Writing it does not affect
    ''' RoleEnrollApprove, and writing RoleEnrollApprove does not affect this property.
    ''' </summary>
    Public Shared Property RoleApprove As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleApprove) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleApprove).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleApprove) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleEnroll does not flow down to RoleEnrollOnline, RoleEnrollLive or RoleEnrollCurriculum.
    ''' Each of those reads its own entry.
    ''' </summary>
    Public Shared Property RoleEnroll As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnroll) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnroll).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnroll) = value
        End Set
    End Property
    Public Shared Property RoleEnrollOnline As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollOnline) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollOnline).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollOnline) = value
        End Set
    End Property
    Public Shared Property RoleEnrollLive As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollLive) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollLive) = value
        End Set
    End Property
    Public Shared Property RoleEnrollCurriculum As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollCurriculum) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollCurriculum).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollCurriculum) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleEnrollOnlineOpen and RoleEnrollOnline are separate. Setting RoleEnrollOnline to "Y"
    ''' leaves this one returning String.Empty.
    ''' </summary>
    Public Shared Property RoleEnrollOnlineOpen As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollOnlineOpen) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollOnlineOpen).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollOnlineOpen) = value
        End Set
    End Property
    Public Shared Property RoleEnrollLiveOpen As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollLiveOpen) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollLiveOpen).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollLiveOpen) = value
        End Set
    End Property
    Public Shared Property RoleEnrollCurriculumOpen As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollCurriculumOpen) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollCurriculumOpen).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollCurriculumOpen) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleEnrollApprove reads "frmRoleEnrollApprove", not "RoleApprove", so it returns
    ''' String.Empty until it is set itself.
    ''' </summary>
    Public Shared Property RoleEnrollApprove As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollApprove) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollApprove).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEnrollApprove) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleClassroom has its own key and is not set by any other property here.
    ''' </summary>
    Public Shared Property RoleClassroom As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleClassroom) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleClassroom).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleClassroom) = value
        End Set
    End Property
    Public Shared Property RoleStudentsAdd As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsAdd) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsAdd) = value
        End Set
    End Property
    Public Shared Property RoleStudentsModify As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsModify) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsModify).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsModify) = value
        End Set
    End Property
    Public Shared Property RoleStudentsDelete As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsDelete) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsDelete) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleStudentsAssignRole is independent of RoleId. Changing RoleId leaves this entry with
    ''' whatever value it already had.
    ''' </summary>
    Public Shared Property RoleStudentsAssignRole As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsAssignRole) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsAssignRole).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsAssignRole) = value
        End Set
    End Property
    ''' <summary>
    ''' The four frm-prefixed Show properties and RoleStudentsShowSSNo each need their own write;
    ''' none of them is derived from RoleStudents.
    ''' </summary>
    Public Shared Property RoleStudentsShowPrimaryId As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowPrimaryId) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowPrimaryId).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowPrimaryId) = value
        End Set
    End Property
    Public Shared Property RoleStudentsShowStudentId As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowStudentId) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowStudentId).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowStudentId) = value
        End Set
    End Property
    Public Shared Property RoleStudentsShowPID As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowPID) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowPID).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowPID) = value
        End Set
    End Property
    Public Shared Property RoleStudentsShowBadgeNo As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowBadgeNo) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowBadgeNo).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowBadgeNo) = value
        End Set
    End Property
    ''' <summary>
    ''' This property reads "RoleStudentsShowSSNo", without the frm prefix its sibling Show
    ''' properties have, so a bulk operation keyed on that prefix must include it by name.
    ''' </summary>
    Public Shared Property RoleStudentsShowSSNo As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowSSNo) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowSSNo).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleStudentsShowSSNo) = value
        End Set
    End Property
    ''' <summary>
    ''' The three RoleModifyStudent properties read separate keys. After RoleModifyStudentDetails =
    ''' "Y", RoleModifyStudentFirearm and RoleModifyStudentOrganization still return String.Empty.
    ''' </summary>
    Public Shared Property RoleModifyStudentDetails As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentDetails) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentDetails).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentDetails) = value
        End Set
    End Property
    Public Shared Property RoleModifyStudentFirearm As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentFirearm) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentFirearm).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentFirearm) = value
        End Set
    End Property
    Public Shared Property RoleModifyStudentOrganization As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentOrganization) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentOrganization).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyStudentOrganization) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleModifyLoginPassword stores a permission value, not a password. Its key is
    ''' "RoleModifyLoginPassword", and the getter returns whatever text was written there.
    ''' </summary>
    Public Shared Property RoleModifyLoginPassword As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyLoginPassword) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyLoginPassword).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleModifyLoginPassword) = value
        End Set
    End Property
    Public Shared Property RoleAddPicture As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleAddPicture) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleAddPicture).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleAddPicture) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleAddSupportingResource and RoleRemoveSupportingResource are written separately, so one
    ''' can be "Y" while the other is String.Empty.
    ''' </summary>
    Public Shared Property RoleAddSupportingResource As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleAddSupportingResource) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleAddSupportingResource).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleAddSupportingResource) = value
        End Set
    End Property
    Public Shared Property RoleRemoveSupportingResource As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleRemoveSupportingResource) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleRemoveSupportingResource).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleRemoveSupportingResource) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleAddEmploymentRecord and RoleRemoveEmploymentRecord use paired but distinct keys. Setting
    ''' the add side does not set the remove side.
    ''' </summary>
    Public Shared Property RoleAddEmploymentRecord As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleAddEmploymentRecord) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleAddEmploymentRecord).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleAddEmploymentRecord) = value
        End Set
    End Property
    Public Shared Property RoleRemoveEmploymentRecord As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleRemoveEmploymentRecord) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleRemoveEmploymentRecord).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleRemoveEmploymentRecord) = value
        End Set
    End Property
    ''' <summary>
    ''' The next properties read and write through the Object-typed keys declared without As String.
    ''' They behave the same as the others only while Option Strict is Off.
    ''' </summary>
    Public Shared Property RoleCurriculum As String
        Get
            ' The key here is an Object field. The Nothing test and the lookup still address the
            ' entry named "RoleCurriculum", the same as a String key with that text would.
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCurriculum) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCurriculum).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCurriculum) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleCurriculumDelete does not read RoleCurriculum. Setting RoleCurriculum to "Y" leaves this
    ''' property returning String.Empty.
    ''' </summary>
    Public Shared Property RoleCurriculumDelete As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCurriculumDelete) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCurriculumDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCurriculumDelete) = value
        End Set
    End Property
    Public Shared Property RoleCompetence As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCompetence) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCompetence).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCompetence) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleLive reads "RoleLive", which is distinct from "frmRoleCatalogLive" and "RoleEnrollLive".
    ''' Its value is independent of both.
    ''' </summary>
    Public Shared Property RoleLive As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleLive) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleLive).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleLive) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleCertificate returns only its own entry. The four certificate sub-properties after it
    ''' stay empty until each is written.
    ''' </summary>
    Public Shared Property RoleCertificate As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificate) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificate).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificate) = value
        End Set
    End Property
    Public Shared Property RoleCertificateAdd As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateAdd) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateAdd).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateAdd) = value
        End Set
    End Property
    Public Shared Property RoleCertificateDelete As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateDelete) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateDelete).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateDelete) = value
        End Set
    End Property
    Public Shared Property RoleCertificateAssigned As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateAssigned) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateAssigned).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateAssigned) = value
        End Set
    End Property
    Public Shared Property RoleCertificateIssue As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateIssue) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateIssue).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCertificateIssue) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleTranscripts is not set by RoleStudentsCopyTranscripts or RoleReportStudentTranscripts,
    ''' because their keys differ.
    ''' </summary>
    Public Shared Property RoleTranscripts As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleTranscripts) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleTranscripts) = value
        End Set
    End Property
    Public Shared Property RoleEvaluations As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleEvaluations) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleEvaluations).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleEvaluations) = value
        End Set
    End Property
    Public Shared Property RoleAnalysis As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleAnalysis) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleAnalysis).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleAnalysis) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleReports is a separate entry from every RoleReport... key. Setting it to "Y" leaves
    ''' RoleReportCustom and the rest of the report properties returning String.Empty.
    ''' </summary>
    Public Shared Property RoleReports As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReports) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReports).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReports) = value
        End Set
    End Property
    Public Shared Property RoleReimburse As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleReimburse) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleReimburse).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleReimburse) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleSupervisor and RoleInstructor read different keys and do not depend on each other.
    ''' </summary>
    Public Shared Property RoleSupervisor As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleSupervisor) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleSupervisor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleSupervisor) = value
        End Set
    End Property
    Public Shared Property RoleInstructor As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleInstructor) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleInstructor).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleInstructor) = value
        End Set
    End Property
    Public Shared Property RoleCosts As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCosts) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCosts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCosts) = value
        End Set
    End Property
    Public Shared Property RoleImportExport As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleImportExport) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleImportExport).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleImportExport) = value
        End Set
    End Property
    Public Shared Property RoleNews As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleNews) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleNews).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleNews) = value
        End Set
    End Property
    Public Shared Property RoleDiscuss As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleDiscuss) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleDiscuss).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleDiscuss) = value
        End Set
    End Property
    ''' <summary>
    ''' The property and field are spelled RoleeMail, but the entry is named "frmRoleEmail". Code
    ''' that reads the session directly must use that key text.
    ''' </summary>
    Public Shared Property RoleeMail As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleeMail) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleeMail).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleeMail) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleSetup, RoleFTO and RoleCreate use Object-typed key fields. The properties return
    ''' String.Empty for an unset key, like every other string property here.
    ''' </summary>
    Public Shared Property RoleSetup As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleSetup) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleSetup).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleSetup) = value
        End Set
    End Property
    ''' <summary>
    ''' RoleFTO behaves like its neighbours. An unset key returns String.Empty, and a written value
    ''' returns as stored.
    ''' </summary>
    Public Shared Property RoleFTO As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleFTO) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleFTO).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleFTO) = value
        End Set
    End Property
    Public Shared Property RoleCreate As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._RoleCreate) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._RoleCreate).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._RoleCreate) = value
        End Set
    End Property

    ''' <summary>
    ''' The AdminRole keys are named AdminRole rather than Role or frmRole. Keep the exact strings
    ''' so that these keys stay separate from the other permission keys.
    ''' </summary>
    Public Shared Property AdminRoleUploadCourse As String
        Get
            ' The AdminRole getters use the same Nothing test and fallback as the Role properties,
            ' so an unset AdminRoleUploadCourse reads as String.Empty.
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadCourse) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadCourse).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadCourse) = value
        End Set
    End Property
    Public Shared Property AdminRoleViewPolicy As String
        Get
            ' AdminRoleViewPolicy does not grant the other policy properties. AdminRoleAddPolicy,
            ' AdminRoleDeletePolicy, AdminRoleModifyPolicy and AdminRoleUploadPolicy each read
            ' their own entry.
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleViewPolicy) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleViewPolicy).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleViewPolicy) = value
        End Set
    End Property
    Public Shared Property AdminRoleAddPolicy As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleAddPolicy) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleAddPolicy).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleAddPolicy) = value
        End Set
    End Property
    Public Shared Property AdminRoleDeletePolicy As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleDeletePolicy) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleDeletePolicy).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleDeletePolicy) = value
        End Set
    End Property
    Public Shared Property AdminRoleModifyPolicy As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleModifyPolicy) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleModifyPolicy).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleModifyPolicy) = value
        End Set
    End Property
    ''' <summary>
    ''' AdminRoleUploadPolicy and AdminRoleUploadCourse have separate keys, so uploading permission
    ''' for one kind of item says nothing about the other.
    ''' </summary>
    Public Shared Property AdminRoleUploadPolicy As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadPolicy) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadPolicy).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadPolicy) = value
        End Set
    End Property
    Public Shared Property AdminRoleViewSurvey As String
        Get
            ' AdminRoleViewSurvey is stored apart from AdminRoleViewPolicy. After
            ' AdminRoleViewPolicy = "Y", this still returns String.Empty.
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleViewSurvey) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleViewSurvey).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleViewSurvey) = value
        End Set
    End Property
    Public Shared Property AdminRoleAddSurvey As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleAddSurvey) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleAddSurvey).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleAddSurvey) = value
        End Set
    End Property
    Public Shared Property AdminRoleDeleteSurvey As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleDeleteSurvey) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleDeleteSurvey).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleDeleteSurvey) = value
        End Set
    End Property
    Public Shared Property AdminRoleModifySurvey As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleModifySurvey) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleModifySurvey).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleModifySurvey) = value
        End Set
    End Property
    ''' <summary>
    ''' AdminRoleUploadSurvey is the last property. Like all the others it throws a
    ''' NullReferenceException when HttpContext.Current or its Session is Nothing, before any of its
    ''' own logic runs.
    ''' </summary>
    Public Shared Property AdminRoleUploadSurvey As String
        Get
            If (HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadSurvey) Is Nothing) Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadSurvey).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session.Item(SessionAdminRole._AdminRoleUploadSurvey) = value
        End Set
    End Property


End Class
