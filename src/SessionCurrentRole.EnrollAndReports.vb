' Stores per-user permission flags for the enrollment screens (live coursework, curriculum
' coursework, learning plans) and for the report tabs. Each flag is a Shared Boolean property that
' reads and writes one entry in the current request's ASP.NET session, under its own key field.
' The class keeps nothing itself, so despite Shared each user's session holds its own values, and
' they are lost when that session ends. A key that was never set reads as False, so every flag
' denies until something sets it True.
Imports System.Web

Partial Public Class SessionCurrentRole

    '----------------------------------------------------------------
    '   ROLE - Live coursework enrollments
    '   Tab: Enroll
    'Home: Live course work enrollment
    ' Page: Add idividual student
    ' Page: Add by file upload
    ' Activity node remove student
    '----------------------------------------------------------------

    Public Shared Property RoleEnrollLiveOpen As Boolean
        Get
            ' A missing key returns False. Otherwise the stored object is converted to Boolean on
            ' return. Example: in a fresh session this returns False, and after RoleEnrollLiveOpen
            ' = True in the same session it returns True. Every getter below follows this same
            ' pattern with its own key.
            If HttpContext.Current.Session(_RoleEnrollLiveOpen) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollLiveOpen)
        End Get
        Set(ByVal value As Boolean)
            ' Overwrites whatever was stored under the key. Setting False stores False rather than
            ' removing the entry, so later reads skip the Nothing branch but still give False.
            HttpContext.Current.Session(_RoleEnrollLiveOpen) = value
        End Set
    End Property
    ''' <summary>
    ''' Stored under a separate key from RoleEnrollLiveOpen, so neither flag implies or clears the
    ''' other. Both can be True at once, and callers decide which one wins.
    ''' </summary>
    Public Shared Property RoleEnrollLiveOpenLimited As Boolean
        Get
            If HttpContext.Current.Session(_RoleEnrollLiveOpenLimited) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollLiveOpenLimited)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollLiveOpenLimited) = value
        End Set
    End Property
    ''' <summary>
    ''' Independent of the open flags above. Setting it does not change RoleEnrollLiveOpen or
    ''' RoleEnrollLiveOpenLimited.
    ''' </summary>
    Public Shared Property RoleEnrollLiveRequest As Boolean
        Get
            If HttpContext.Current.Session(_RoleEnrollLiveRequest) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollLiveRequest)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollLiveRequest) = value
        End Set
    End Property
    ''' <summary>
    ''' Page-level flag for adding one student to live coursework. It is read alone and is not
    ''' combined with the open flags here.
    ''' </summary>
    Public Shared Property RoleEnrollLiveAddStudent As Boolean
        Get
            If HttpContext.Current.Session(_RoleEnrollLiveAddStudent) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollLiveAddStudent)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollLiveAddStudent) = value
        End Set
    End Property
    ''' <summary>
    ''' Separate from RoleEnrollLiveAddStudent, so a session can be allowed file upload without
    ''' being allowed individual adds, or the reverse.
    ''' </summary>
    Public Shared Property RoleEnrollLiveUploadStudentFile As Boolean
        Get
            If HttpContext.Current.Session(_RoleEnrollLiveUploadStudentFile) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollLiveUploadStudentFile)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollLiveUploadStudentFile) = value
        End Set
    End Property
    ''' <summary>
    ''' Last live-enrollment flag. Like the others, it reads False until its own key is set,
    ''' whatever the other live flags hold.
    ''' </summary>
    Public Shared Property RoleEnrollLiveRemoveStudent As Boolean
        Get
            If HttpContext.Current.Session(_RoleEnrollLiveRemoveStudent) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollLiveRemoveStudent)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollLiveRemoveStudent) = value
        End Set
    End Property

    '-----------------------------------------------------------------
    '   ROLE - Curriculum coursework enrollments
    '   Tab: Enroll
    ' Home: Curriculum course work enrollment
    ' Page: Add idividual student
    ' Page: Add by file upload
    ' Activity node remove student
    '-----------------------------------------------------------------

    Public Shared Property RoleEnrollCurriculumAdmin As Boolean
        Get
            ' The curriculum admin flag has its own key. Setting it True does not turn on the
            ' curriculum open, add, upload or remove flags, so each must be set explicitly.
            If HttpContext.Current.Session(_RoleEnrollCurriculumAdmin) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollCurriculumAdmin)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollCurriculumAdmin) = value
        End Set
    End Property
    Public Shared Property RoleEnrollCurriculumOpen As Boolean
        Get
            ' Keyed apart from the live RoleEnrollLiveOpen, so live and curriculum access are
            ' granted separately even when both are True.
            If HttpContext.Current.Session(_RoleEnrollCurriculumOpen) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollCurriculumOpen)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollCurriculumOpen) = value
        End Set
    End Property
    Public Shared Property RoleEnrollCurriculumAddStudent As Boolean
        Get
            ' Reads False in a session where only RoleEnrollCurriculumAdmin or
            ' RoleEnrollCurriculumOpen was set.
            If HttpContext.Current.Session(_RoleEnrollCurriculumAddStudent) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollCurriculumAddStudent)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollCurriculumAddStudent) = value
        End Set
    End Property
    Public Shared Property RoleEnrollCurriculumUploadStudentFile As Boolean
        Get
            ' The upload permission for curriculum enrollment, with the same absent-means-False
            ' rule.
            If HttpContext.Current.Session(_RoleEnrollCurriculumUploadStudentFile) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollCurriculumUploadStudentFile)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollCurriculumUploadStudentFile) = value
        End Set
    End Property
    Public Shared Property RoleEnrollCurriculumRemoveStudent As Boolean
        Get
            ' Independent of the add and upload flags, so removing a student is granted on its
            ' own.
            If HttpContext.Current.Session(_RoleEnrollCurriculumRemoveStudent) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollCurriculumRemoveStudent)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollCurriculumRemoveStudent) = value
        End Set
    End Property

    '----------------------------------------------------------------
    '   ROLE - Learning plans
    '   Tab: Enroll
    'Home: Learning plans
    ' Page: Add student
    ' Page: Upload student
    ' Activity node remove student
    '----------------------------------------------------------------
    ''' <summary>
    ''' Learning plans have no open or admin flag here, only add, upload and remove. Each reads
    ''' False until it is set.
    ''' </summary>
    Public Shared Property RoleEnrollPlansAddStudent As Boolean
        Get
            ' The session is indexed twice, once for the Nothing check and once for the value.
            ' Both reads use the same key within one request.
            If HttpContext.Current.Session(_RoleEnrollPlansAddStudent) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollPlansAddStudent)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollPlansAddStudent) = value
        End Set
    End Property
    Public Shared Property RoleEnrollPlansUploadStudentFile As Boolean
        Get
            ' Separate from RoleEnrollPlansAddStudent, so adding and uploading for learning plans
            ' are granted one by one.
            If HttpContext.Current.Session(_RoleEnrollPlansUploadStudentFile) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollPlansUploadStudentFile)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollPlansUploadStudentFile) = value
        End Set
    End Property
    Public Shared Property RoleEnrollPlansRemoveStudent As Boolean
        Get
            ' The remove flag for learning plans. A new session reads False here until it is set.
            If HttpContext.Current.Session(_RoleEnrollPlansRemoveStudent) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleEnrollPlansRemoveStudent)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleEnrollPlansRemoveStudent) = value
        End Set
    End Property

    '----------------------------------------------------------------
    '   ROLE - Reports: Analyze - tab view
    '   Tab: Reports | Reports analyze, classify, organize- tab view
    '----------------------------------------------------------------
    ''' <summary>
    ''' RoleReportsTab and the per-tab view flags are stored independently. A tab view flag can read
    ''' True while RoleReportsTab reads False, so a check on one tab does not cover the other flag.
    ''' </summary>
    Public Shared Property RoleReportsTab As Boolean
        Get
            ' HttpContext.Current is Nothing outside a request, for example on a background
            ' thread. In that case this and every other property throws NullReferenceException
            ' instead of returning False.
            If HttpContext.Current.Session(_RoleReportsTab) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleReportsTab)
        End Get
        Set(ByVal value As Boolean)
            ' Storing False here leaves the tab view flags below as they were, because no property
            ' in this file changes another's key.
            HttpContext.Current.Session(_RoleReportsTab) = value
        End Set
    End Property

    Public Shared Property RoleReportsGraphsTabView As Boolean
        Get
            ' Graphs tab visibility. Its value is kept apart from RoleReportsTab.
            If HttpContext.Current.Session(_RoleReportsGraphsTabView) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleReportsGraphsTabView)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleReportsGraphsTabView) = value
        End Set
    End Property
    Public Shared Property RoleReportsStatisticsTabView As Boolean
        Get
            ' Statistics tab visibility, defaulting to False until set.
            If HttpContext.Current.Session(_RoleReportsStatisticsTabView) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleReportsStatisticsTabView)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleReportsStatisticsTabView) = value
        End Set
    End Property
    Public Shared Property RoleReportsReportsTabView As Boolean
        Get
            ' Reports tab view flag. It is a separate key from RoleReportsTab despite the similar
            ' name.
            If HttpContext.Current.Session(_RoleReportsReportsTabView) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleReportsReportsTabView)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleReportsReportsTabView) = value
        End Set
    End Property
    Public Shared Property RoleReportsCustomTabView As Boolean
        Get
            ' Custom tab visibility, following the same read-or-False pattern.
            If HttpContext.Current.Session(_RoleReportsCustomTabView) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleReportsCustomTabView)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleReportsCustomTabView) = value
        End Set
    End Property
    Public Shared Property RoleReportsOrganizationsTabView As Boolean
        Get
            ' Organizations tab view flag, the last of the report tabs. It too reads False in a
            ' session where only other report flags were set.
            If HttpContext.Current.Session(_RoleReportsOrganizationsTabView) Is Nothing Then Return False Else Return HttpContext.Current.Session(_RoleReportsOrganizationsTabView)
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleReportsOrganizationsTabView) = value
        End Set
    End Property

End Class
