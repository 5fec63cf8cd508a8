' Keeps per-user Boolean role flags in ASP.NET session state and exposes them as shared
' properties, so any page can read or set them without an instance. Each property reads and writes
' one session entry, named by its matching underscore-prefixed key field, so the values last only
' as long as the user's session. A missing entry follows one of two default rules. RoleFTOTab
' through RoleReimburse read as False, and every RoleShow property reads as True. No call order is
' required, but each access needs a current HTTP context with session state enabled.
Partial Public Class SessionCurrentRole

    ''' <summary>
    ''' Access depends on System.Web.HttpContext.Current and its Session being present. A call from
    ''' a background thread, or from a handler without session state, dereferences Nothing and
    ''' throws.
    ''' </summary>
    Public Shared Property RoleFTOTab() As Boolean
        Get
            ' A missing entry yields False, either because it was never set in this session or
            ' because it was removed. The tab stays off until some code grants it explicitly.
            If System.Web.HttpContext.Current.Session(_RoleFTOTab) Is Nothing Then Return False
            ' CType on the stored Object follows Visual Basic conversion rules. A stored Boolean
            ' comes back unchanged. A value of another type written under the same key is
            ' converted, for example the string True becomes True, or throws InvalidCastException.
            Return CType(System.Web.HttpContext.Current.Session(_RoleFTOTab), Boolean)
        End Get
        Set(ByVal value As Boolean)
            ' Writing False still creates the entry. For these flags that reads the same as the
            ' missing-entry fallback.
            System.Web.HttpContext.Current.Session(_RoleFTOTab) = value
        End Set
    End Property

    Public Shared Property RoleLiveTab() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleLiveTab) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleLiveTab), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleLiveTab) = value
        End Set
    End Property

    Public Shared Property RoleCertificateTab() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleCertificateTab) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleCertificateTab), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleCertificateTab) = value
        End Set
    End Property

    Public Shared Property RoleSetupTab() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleSetupTab) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleSetupTab), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleSetupTab) = value
        End Set
    End Property

    Public Shared Property RoleCreateTab() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleCreateTab) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleCreateTab), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleCreateTab) = value
        End Set
    End Property

    ''' <summary>
    ''' The properties from here to RoleReimburse drop the Tab suffix but keep the same pattern and
    ''' the same False default.
    ''' </summary>
    Public Shared Property RoleClassroom() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleClassroom) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleClassroom), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleClassroom) = value
        End Set
    End Property

    Public Shared Property RoleCompetence() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleCompetence) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleCompetence), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleCompetence) = value
        End Set
    End Property


    Public Shared Property RoleDiscuss() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleDiscuss) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleDiscuss), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleDiscuss) = value
        End Set
    End Property


    Public Shared Property RoleeMail() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleeMail) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleeMail), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleeMail) = value
        End Set
    End Property


    Public Shared Property RoleNews() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleNews) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleNews), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleNews) = value
        End Set
    End Property

    Public Shared Property RoleReimburse() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleReimburse) Is Nothing Then Return False
            Return CType(System.Web.HttpContext.Current.Session(_RoleReimburse), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleReimburse) = value
        End Set
    End Property


    ''' <summary>
    ''' The Show flags invert the default, so an unset entry means visible.
    ''' </summary>
    Public Shared Property RoleShowProcess() As Boolean
        Get
            ' Returning True for an absent entry means a fresh session shows this area until code
            ' writes False. For example, before anything is stored, RoleShowProcess reads True
            ' while RoleFTOTab reads False.
            If System.Web.HttpContext.Current.Session(_RoleShowProcess) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowProcess), Boolean)
        End Get
        Set(ByVal value As Boolean)
            ' Hiding the area requires storing False, because the getter treats absence as True.
            ' Removing the key from Session brings back the True default instead of keeping the
            ' area hidden.
            System.Web.HttpContext.Current.Session(_RoleShowProcess) = value
        End Set
    End Property


    Public Shared Property RoleShowDevelopmentPlan() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowDevelopmentPlan) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowDevelopmentPlan), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowDevelopmentPlan) = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern and True default as RoleShowProcess.
    ''' </summary>
    Public Shared Property RoleShowTraining() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowTraining) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowTraining), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowTraining) = value
        End Set
    End Property

    Public Shared Property RoleShowCalendar() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowCalendar) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowCalendar), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowCalendar) = value
        End Set
    End Property

    Public Shared Property RoleShowTranscripts() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowTranscripts) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowTranscripts), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowTranscripts) = value
        End Set
    End Property

    Public Shared Property RoleShowAccount() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowAccount) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowAccount), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowAccount) = value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern and True default as the other Show flags.
    ''' </summary>
    Public Shared Property RoleShowHome() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowHome) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowHome), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowHome) = value
        End Set
    End Property


    Public Shared Property RoleShowDashboard() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowDashboard) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowDashboard), Boolean)
        End Get
        Set(ByVal value As Boolean)
            System.Web.HttpContext.Current.Session(_RoleShowDashboard) = value
        End Set
    End Property

    ''' <summary>
    ''' With nothing stored, RoleShowFTO reads True while RoleFTOTab reads False, because the two
    ''' groups use different default rules. Code that checks both must not assume an unset session
    ''' makes them agree.
    ''' </summary>
    Public Shared Property RoleShowFTO() As Boolean
        Get
            If System.Web.HttpContext.Current.Session(_RoleShowFTO) Is Nothing Then Return True
            Return CType(System.Web.HttpContext.Current.Session(_RoleShowFTO), Boolean)
        End Get
        Set(ByVal value As Boolean)
            ' The stored value overrides the True fallback for the rest of the session, unless it
            ' is overwritten or the entry is removed.
            System.Web.HttpContext.Current.Session(_RoleShowFTO) = value
        End Set
    End Property

End Class
