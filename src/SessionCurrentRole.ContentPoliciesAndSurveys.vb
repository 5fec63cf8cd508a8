Imports System.Web
Partial Public Class SessionCurrentRole

    ''' <summary>
    ''' Reading or writing any flag needs a live request with session state enabled. Outside a
    ''' request HttpContext.Current is Nothing, and on handlers without session state Session is
    ''' Nothing. Either case ends in a NullReferenceException.
    ''' </summary>
    Public Shared Property RoleContentPoliciesSection As Boolean
        Get
            ' A missing entry yields False, so the right is denied rather than the call failing.
            ' This covers a new session, a session whose flags were never written, and one that
            ' expired and restarted. A stored entry comes back as Object and is converted to
            ' Boolean on return.
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesSection) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesSection))
        End Get
        Set(value As Boolean)
            ' Writing False stores a real entry, and the getter treats it the same as a missing
            ' one. Clearing a right by setting False and leaving it unset both read as not
            ' allowed.
            HttpContext.Current.Session.Item(_RoleContentPoliciesSection) = value
        End Set
    End Property

    ''' <summary>
    ''' Like every flag in this file, the add right keeps the section flag's read and write rules,
    ''' under its own session key held in _RoleContentPoliciesAdd. Reading it does not check
    ''' RoleContentPoliciesSection, so a session can read Add as True while Section reads False.
    ''' Callers that need both rights must test both.
    ''' </summary>
    Public Shared Property RoleContentPoliciesAdd As Boolean
        Get
            ' The Is Nothing test and the returned value are two lookups of the same key. A
            ' present entry is converted from Object at run time, so a stored Boolean or the
            ' string "True" converts. A stored value such as "yes" throws InvalidCastException.
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesAdd) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesAdd))
        End Get
        Set(value As Boolean)
            ' The boxed value stays in session storage for later requests of the same session. It
            ' remains until it is overwritten, removed or the session ends.
            HttpContext.Current.Session.Item(_RoleContentPoliciesAdd) = value
        End Set
    End Property


    ''' <summary>
    ''' Delete is read and written on its own key, so setting Add or Modify stores nothing for it,
    ''' and it reads False until written.
    ''' </summary>
    Public Shared Property RoleContentPoliciesDelete As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesDelete) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesDelete))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesDelete) = value
        End Set
    End Property


    ''' <summary>
    ''' Modify is independent of Add and Delete. For example, a session where only Section and
    ''' Modify were set True reads Modify as True, while Add and Delete have no entries and read
    ''' False.
    ''' </summary>
    Public Shared Property RoleContentPoliciesModify As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesModify) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesModify))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesModify) = value
        End Set
    End Property


    ''' <summary>
    ''' Upload is one more independent key. Writing it True changes no other flag, and a later write
    ''' of False leaves a stored entry that reads the same as never having been set.
    ''' </summary>
    Public Shared Property RoleContentPoliciesUpload As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesUpload) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesUpload))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesUpload) = value
        End Set
    End Property


    ''' <summary>
    ''' RolesView and RolesManage live on separate keys. Setting RolesManage True does not make
    ''' RolesView read True, so a session may be able to manage roles without being able to view
    ''' them.
    ''' </summary>
    Public Shared Property RoleContentPoliciesRolesView As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesRolesView) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesRolesView))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesRolesView) = value
        End Set
    End Property

    Public Shared Property RoleContentPoliciesRolesManage As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesRolesManage) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesRolesManage))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesRolesManage) = value
        End Set
    End Property

    ''' <summary>
    ''' Each property works only if its key field holds a value that no other flag uses. If two
    ''' fields held equal keys, their properties would read and write one shared entry, and granting
    ''' one right would grant the other.
    ''' </summary>
    Public Shared Property RoleContentPoliciesRevisionManage As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesRevisionManage) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesRevisionManage))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesRevisionManage) = value
        End Set
    End Property

    ''' <summary>
    ''' The three policy category rights, add, modify and delete, are three separate entries. Each
    ''' is set and cleared on its own.
    ''' </summary>
    Public Shared Property RoleContentPoliciesCategoryAdd As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryAdd) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryAdd))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryAdd) = value
        End Set
    End Property

    Public Shared Property RoleContentPoliciesCategoryModify As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryModify) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryModify))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryModify) = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag does not touch the two category flags above it, nor the section flag.
    ''' </summary>
    Public Shared Property RoleContentPoliciesCategoryDelete As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryDelete) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryDelete))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentPoliciesCategoryDelete) = value
        End Set
    End Property

#Region "Content SURVEYS"
    ''' <summary>
    ''' Survey flags follow the same pattern as the policy flags but use their own keys, so a policy
    ''' right never implies a survey right. For example, RoleContentPoliciesAdd set True leaves
    ''' RoleContentSurveysAdd reading False until it is written.
    ''' </summary>
    Public Shared Property RoleContentSurveysSection As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysSection) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysSection))
        End Get
        Set(value As Boolean)
            ' Writing the survey section flag affects only surveys. The policy section flag keeps
            ' whatever entry it already had.
            HttpContext.Current.Session.Item(_RoleContentSurveysSection) = value
        End Set
    End Property

    ''' <summary>
    ''' As with policies, the survey add right is read without consulting the survey section flag.
    ''' </summary>
    Public Shared Property RoleContentSurveysAdd As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysAdd) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysAdd))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysAdd) = value
        End Set
    End Property


    Public Shared Property RoleContentSurveysDelete As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysDelete) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysDelete))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysDelete) = value
        End Set
    End Property


    ''' <summary>
    ''' Survey Modify, Delete and Add are each stored separately, so each must be granted on its
    ''' own.
    ''' </summary>
    Public Shared Property RoleContentSurveysModify As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysModify) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysModify))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysModify) = value
        End Set
    End Property


    Public Shared Property RoleContentSurveysUpload As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysUpload) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysUpload))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysUpload) = value
        End Set
    End Property


    ''' <summary>
    ''' The survey role view and manage rights are two keys, the same split as on the policy side.
    ''' </summary>
    Public Shared Property RoleContentSurveysRolesView As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysRolesView) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysRolesView))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysRolesView) = value
        End Set
    End Property

    Public Shared Property RoleContentSurveysRolesManage As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysRolesManage) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysRolesManage))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysRolesManage) = value
        End Set
    End Property

    ''' <summary>
    ''' Survey revision management has its own entry and is independent of the policy revision flag.
    ''' </summary>
    Public Shared Property RoleContentSurveysRevisionManage As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysRevisionManage) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysRevisionManage))
        End Get
        Set(value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentSurveysRevisionManage) = value
        End Set
    End Property

    ''' <summary>
    ''' This is the only survey category flag in this file. No survey category modify or delete
    ''' right is read or written here.
    ''' </summary>
    Public Shared Property RoleContentSurveysCategoryAdd As Boolean
        Get
            Return If(HttpContext.Current.Session.Item(_RoleContentSurveysCategoryAdd) Is Nothing, False, HttpContext.Current.Session.Item(_RoleContentSurveysCategoryAdd))
        End Get
        Set(value As Boolean)
            ' The last write in a session wins. Writing the same value twice still leaves a single
            ' entry under this key.
            HttpContext.Current.Session.Item(_RoleContentSurveysCategoryAdd) = value
        End Set
    End Property

#End Region

End Class
