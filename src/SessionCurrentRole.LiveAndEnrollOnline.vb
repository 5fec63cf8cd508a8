Imports System.Web.HttpContext
Imports Telerik.Web.UI

Partial Public Class SessionCurrentRole

#Region "MODULE - live"

    ''' <summary>
    ''' These are Shared properties, but each value is held in the session of the current request,
    ''' so every signed-in user reads only their own flags. All properties in this class follow the
    ''' same get/set shape, so a change to the defaulting or conversion rule has to be made in each
    ''' of them.
    ''' </summary>
    Public Shared Property RoleLiveScheduleClass() As Boolean
        Get
            ' A missing session entry means the flag was never set in this session, or the session
            ' expired or was abandoned. It reads as False so that an unset permission denies
            ' rather than grants.
            If Current.Session.Item(_RoleLiveScheduleClass) Is Nothing Then
                Return False
            Else
                ' The session entry comes back as Object and is converted to Boolean by Visual
                ' Basic's implicit conversion rules. A stored Boolean round-trips unchanged, a
                ' stored string such as "True" would also convert, and a value that cannot convert
                ' throws InvalidCastException.
                Return Current.Session.Item(_RoleLiveScheduleClass)
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The value is stored boxed in the session, so it lasts only as long as the user's
            ' session does. Storing False keeps the entry, while an entry that was never set is
            ' missing; both read back as False. HttpContext.Current is Nothing outside an ASP.NET
            ' request, and Session is Nothing in a page or handler without session state, so any
            ' property here throws NullReferenceException in those places.
            Current.Session.Item(_RoleLiveScheduleClass) = value
        End Set
    End Property

    Public Shared Property RoleLiveEditClass() As Boolean
        Get
            If Current.Session.Item(_RoleLiveEditClass) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleLiveEditClass)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleLiveEditClass) = value
        End Set
    End Property

    Public Shared Property RoleLiveCancelClass() As Boolean
        Get
            If Current.Session.Item(_RoleLiveCancelClass) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleLiveCancelClass)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleLiveCancelClass) = value
        End Set
    End Property

    Public Shared Property RoleLiveRosterClass() As Boolean
        Get
            If Current.Session.Item(_RoleLiveRosterClass) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleLiveRosterClass)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleLiveRosterClass) = value
        End Set
    End Property

    Public Shared Property RoleLiveLimitInstructorView() As Boolean
        Get
            If Current.Session.Item(_RoleLiveLimitInstructorView) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleLiveLimitInstructorView)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleLiveLimitInstructorView) = value
        End Set
    End Property

    Public Shared Property RoleLiveLimitInstructorManage() As Boolean
        Get
            If Current.Session.Item(_RoleLiveLimitInstructorManage) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleLiveLimitInstructorManage)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleLiveLimitInstructorManage) = value
        End Set
    End Property

    Public Shared Property RoleLiveScheduleInstructorOnlyForThisOrganization() As Boolean
        Get
            If Current.Session.Item(_RoleLiveScheduleInstructorOnlyForThisOrganization) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleLiveScheduleInstructorOnlyForThisOrganization)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleLiveScheduleInstructorOnlyForThisOrganization) = value
        End Set
    End Property

#End Region 'LIVE

#Region "MODULE - enroll"

    ''' <summary>
    ''' The enroll flags below use the same session storage, the same False default and the same
    ''' Boolean conversion as the live flags above.
    ''' </summary>
    Public Shared Property RoleApproveTab() As Boolean
        Get
            If Current.Session.Item(_RoleApproveTab) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleApproveTab)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleApproveTab) = value
        End Set
    End Property

    Public Shared Property RoleEnrollTab() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollTab) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollTab)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollTab) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnline() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnline) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnline)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnline) = value
        End Set
    End Property

    Public Shared Property RoleEnrollLive() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollLive) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollLive)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollLive) = value
        End Set
    End Property

    Public Shared Property RoleEnrollCurriculum() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollCurriculum) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollCurriculum)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollCurriculum) = value
        End Set
    End Property

    Public Shared Property RoleEnrollPlans() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollPlans) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollPlans)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollPlans) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnlineAdmin() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnlineAdmin) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnlineAdmin)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnlineAdmin) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnlineOpen() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnlineOpen) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnlineOpen)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnlineOpen) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnlineRequest() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnlineRequest) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnlineRequest)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnlineRequest) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnlineAddStudent() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnlineAddStudent) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnlineAddStudent)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnlineAddStudent) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnlineUploadStudentFile() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnlineUploadStudentFile) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnlineUploadStudentFile)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnlineUploadStudentFile) = value
        End Set
    End Property

    Public Shared Property RoleEnrollOnlineRemoveStudent() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollOnlineRemoveStudent) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollOnlineRemoveStudent)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollOnlineRemoveStudent) = value
        End Set
    End Property

    Public Shared Property RoleEnrollLiveAdmin() As Boolean
        Get
            If Current.Session.Item(_RoleEnrollLiveAdmin) Is Nothing Then
                Return False
            Else
                Return Current.Session.Item(_RoleEnrollLiveAdmin)
            End If
        End Get
        Set(ByVal value As Boolean)
            Current.Session.Item(_RoleEnrollLiveAdmin) = value
        End Set
    End Property


#End Region 'enroll

End Class
