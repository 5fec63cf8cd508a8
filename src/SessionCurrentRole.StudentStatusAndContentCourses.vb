Imports System.Web

Partial Public Class SessionCurrentRole

#Region "Role.Students.TranscriptsDetails.Show"
    ''' <summary>
    ''' Exposes per-user permission flags for student transcripts, certificates, overall status and
    ''' termination dates, and for the content tab, courses, course roles, revisions and categories.
    ''' Every property is Shared, but its value lives in HttpContext.Current.Session under that
    ''' property's own key field, so each user session holds its own set of flags rather than one
    ''' value for the whole application. Getters return False when nothing has been stored, so a
    ''' right stays denied until a setter grants it, and setters simply overwrite the session entry.
    ''' Every get and set needs a live HTTP request with session state enabled; otherwise
    ''' HttpContext.Current or its Session is Nothing and the call throws.
    ''' </summary>
    Public Shared Property RoleStudentsTranscriptsDetailsShow() As Boolean
        Get
            ' A key that was never set comes back from the session as Nothing, and this branch
            ' maps it to False, so an unassigned permission reads as not granted.
            If HttpContext.Current.Session.Item(_RoleStudentsTranscriptsDetailsShow) Is Nothing Then
                Return False
            Else
                ' The session item is typed Object, so it is converted to Boolean at run time: a
                ' stored True stays True, a string such as "False" becomes False, and a value with
                ' no Boolean conversion throws InvalidCastException.
                Return HttpContext.Current.Session.Item(_RoleStudentsTranscriptsDetailsShow)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning False stores a False entry instead of removing the key, and readers cannot
            ' tell it apart from a flag that was never set, since both read as False.
            HttpContext.Current.Session.Item(_RoleStudentsTranscriptsDetailsShow) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.TranscriptsDetails.Modify"
    Public Shared Property RoleStudentsTranscriptsDetailsModify() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsTranscriptsDetailsModify) Is Nothing Then
                Return False
            Else
                ' Only the entry under this property's own key is read, so a value stored for the
                ' Show flag above has no effect here and the two rights are granted separately.
                Return HttpContext.Current.Session.Item(_RoleStudentsTranscriptsDetailsModify)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Writing one flag never touches another, so nothing here makes Modify imply Show; a
            ' caller that wants both must set both.
            HttpContext.Current.Session.Item(_RoleStudentsTranscriptsDetailsModify) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.ShowCertificates"
    Public Shared Property RoleStudentsShowCertificates() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsShowCertificates) Is Nothing Then
                Return False
            Else
                ' If some other object type was stored under this key, the conversion decides the
                ' result: Integer 0 reads as False, Integer 5 reads as True, and a non-numeric
                ' string throws.
                Return HttpContext.Current.Session.Item(_RoleStudentsShowCertificates)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleStudentsShowCertificates) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.ConfigureCertificateOptions"
    Public Shared Property RoleStudentsConfigureCertificateOptions() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsConfigureCertificateOptions) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleStudentsConfigureCertificateOptions)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' The boxed Boolean stays in the session until it is overwritten or the session ends,
            ' so a change to this right reaches the user only when this setter runs again.
            HttpContext.Current.Session.Item(_RoleStudentsConfigureCertificateOptions) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.OverallStatus.View"
    Public Shared Property RoleStudentsOverallStatusView() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsOverallStatusView) Is Nothing Then
                Return False
            Else
                ' The value returned is whatever was last stored in this user's session, possibly
                ' by an earlier request, not something recomputed on each read.
                Return HttpContext.Current.Session.Item(_RoleStudentsOverallStatusView)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleStudentsOverallStatusView) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.OverallStatus.Modify"
    Public Shared Property RoleStudentsOverallStatusModify() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsOverallStatusModify) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleStudentsOverallStatusModify)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Later requests in the same session read this entry, so a write here governs every
            ' following check of this right until it is changed.
            HttpContext.Current.Session.Item(_RoleStudentsOverallStatusModify) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.TerminationDate.View"
    Public Shared Property RoleStudentsTerminationDateView() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsTerminationDateView) Is Nothing Then
                Return False
            Else
                ' The key is looked up twice on a get, once for the Nothing test and once for the
                ' value returned here.
                Return HttpContext.Current.Session.Item(_RoleStudentsTerminationDateView)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleStudentsTerminationDateView) = Value
        End Set
    End Property
#End Region

#Region "Role.Students.TerminationDate.Modify"
    Public Shared Property RoleStudentsTerminationDateModify() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleStudentsTerminationDateModify) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleStudentsTerminationDateModify)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Setting this flag has no effect on RoleStudentsTerminationDateView; viewing and
            ' modifying are kept as separate entries.
            HttpContext.Current.Session.Item(_RoleStudentsTerminationDateModify) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Tab"
    Public Shared Property RoleContentTab() As Boolean
        Get
            ' This tab flag is independent of the course flags below; a False here does not turn
            ' RoleContentCoursesSection or any other content flag to False.
            If HttpContext.Current.Session.Item(_RoleContentTab) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentTab)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentTab) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Section"
    Public Shared Property RoleContentCoursesSection() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesSection) Is Nothing Then
                Return False
            Else
                ' Like the other getters, this returns False for a session that has never been
                ' given course rights.
                Return HttpContext.Current.Session.Item(_RoleContentCoursesSection)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentCoursesSection) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Add"
    Public Shared Property RoleContentCoursesAdd() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesAdd) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesAdd)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Add, Delete, Modify and Upload each keep their own entry, so any combination of
            ' course rights can be stored.
            HttpContext.Current.Session.Item(_RoleContentCoursesAdd) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Delete"
    Public Shared Property RoleContentCoursesDelete() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesDelete) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesDelete)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentCoursesDelete) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Modify"
    Public Shared Property RoleContentCoursesModify() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesModify) Is Nothing Then
                Return False
            Else
                ' The stored object is converted here, not when it is set, so a bad value placed
                ' under this key surfaces only when the flag is read.
                Return HttpContext.Current.Session.Item(_RoleContentCoursesModify)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentCoursesModify) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Upload"
    Public Shared Property RoleContentCoursesUpload() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesUpload) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesUpload)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Storing True here grants upload without changing the add or modify flags.
            HttpContext.Current.Session.Item(_RoleContentCoursesUpload) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Roles.View"
    Public Shared Property RoleContentCoursesRolesView() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesRolesView) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesRolesView)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Viewing course roles and managing them use separate keys, so setting
            ' RoleContentCoursesRolesManage leaves this flag as it was.
            HttpContext.Current.Session.Item(_RoleContentCoursesRolesView) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Roles.Manage"
    Public Shared Property RoleContentCoursesRolesManage() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesRolesManage) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesRolesManage)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentCoursesRolesManage) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Revision.Manage"
    Public Shared Property RoleContentCoursesRevisionManage() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesRevisionManage) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesRevisionManage)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Only the Manage right exists for revisions in this class, so this single entry is
            ' the whole revision permission.
            HttpContext.Current.Session.Item(_RoleContentCoursesRevisionManage) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Category.Add"
    Public Shared Property RoleContentCoursesCategoryAdd() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesCategoryAdd) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesCategoryAdd)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Category rights are stored apart from the course rights above; granting
            ' RoleContentCoursesAdd does not grant category add.
            HttpContext.Current.Session.Item(_RoleContentCoursesCategoryAdd) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Category.Modify"
    Public Shared Property RoleContentCoursesCategoryModify() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesCategoryModify) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesCategoryModify)
            End If
        End Get
        Set(ByVal Value As Boolean)
            HttpContext.Current.Session.Item(_RoleContentCoursesCategoryModify) = Value
        End Set
    End Property
#End Region

#Region "Role.Content.Courses.Category.Delete"
    Public Shared Property RoleContentCoursesCategoryDelete() As Boolean
        Get
            If HttpContext.Current.Session.Item(_RoleContentCoursesCategoryDelete) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session.Item(_RoleContentCoursesCategoryDelete)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Each property depends on its key field naming a distinct session entry; two
            ' properties sharing a key would read and overwrite each other's value.
            HttpContext.Current.Session.Item(_RoleContentCoursesCategoryDelete) = Value
        End Set
    End Property
#End Region

End Class
