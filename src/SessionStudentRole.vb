' Gives pages typed access to a set of per-user string values kept in ASP.NET session state, each
' behind a Shared property paired with a private field holding its session key. The Shared fields
' hold only key names, so values stay separate per user session even though the class is never
' instantiated. Every getter turns a missing entry into String.Empty. No call order is required,
' but every accessor needs a current request with session state available, since
' HttpContext.Current and its Session are dereferenced directly.
Imports Microsoft.VisualBasic
Imports System.Web

Public Class SessionStudentRole

    ''' <summary>
    ''' Session key for the role id; any other code reading or writing the "RoleId" key shares this
    ''' same entry.
    ''' </summary>
    Private Shared _StudentRoleId As String = "RoleId"
    Public Shared Property StudentRoleId() As String
        Get
            ' Reading before anything has been stored, or after Nothing was assigned, yields
            ' String.Empty.
            If HttpContext.Current.Session(_StudentRoleId) Is Nothing Then
                Return String.Empty
            Else
                ' ToString converts whatever object is stored, so an Integer 3 placed under this
                ' key elsewhere comes back as "3".
                Return HttpContext.Current.Session(_StudentRoleId).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Stores the value as given, without trimming or validation; an empty string and a
            ' never-set entry read back identically.
            HttpContext.Current.Session(_StudentRoleId) = value
        End Set
    End Property

    ''' <summary>
    ''' The key string is "Send", not the property name, so code using the session collection
    ''' directly must use "Send" to reach this value.
    ''' </summary>
    Private Shared _ActiveWebPage As String = "Send"
    Public Shared Property ActiveWebPage() As String
        Get
            If HttpContext.Current.Session(_ActiveWebPage) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_ActiveWebPage).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_ActiveWebPage) = value
        End Set
    End Property

    ''' <summary>
    ''' The Role properties from here on repeat the same pattern, each keyed by a string equal to
    ''' its property name.
    ''' </summary>
    Private Shared _RoleAllCourses As String = "RoleAllCourses"
    Public Shared Property RoleAllCourses() As String
        Get
            If HttpContext.Current.Session(_RoleAllCourses) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleAllCourses).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_RoleAllCourses) = value
        End Set
    End Property

    Private Shared _RoleMySchedule As String = "RoleMySchedule"
    Public Shared Property RoleMySchedule() As String
        Get
            If HttpContext.Current.Session(_RoleMySchedule) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleMySchedule).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_RoleMySchedule) = value
        End Set
    End Property

    Private Shared _RoleMyTranscripts As String = "RoleMyTranscripts"
    Public Shared Property RoleMyTranscripts() As String
        Get
            If HttpContext.Current.Session(_RoleMyTranscripts) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleMyTranscripts).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_RoleMyTranscripts) = value
        End Set
    End Property

    Private Shared _RoleEvaluate As String = "RoleEvaluate"
    Public Shared Property RoleEvaluate() As String
        Get
            If HttpContext.Current.Session(_RoleEvaluate) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleEvaluate).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_RoleEvaluate) = value
        End Set
    End Property

    Private Shared _RoleMyDiscuss As String = "RoleMyDiscuss"
    Public Shared Property RoleMyDiscuss() As String
        Get
            If HttpContext.Current.Session(_RoleMyDiscuss) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleMyDiscuss).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_RoleMyDiscuss) = value
        End Set
    End Property

    Private Shared _RoleMyProfile As String = "RoleMyProfile"
    Public Shared Property RoleMyProfile() As String
        Get
            If HttpContext.Current.Session(_RoleMyProfile) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleMyProfile).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_RoleMyProfile) = value
        End Set
    End Property

    Private Shared _RoleFTO As String = "RoleFTO"
    Public Shared Property RoleFTO() As String
        Get
            If HttpContext.Current.Session(_RoleFTO) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_RoleFTO).ToString
            End If
        End Get
        Set(ByVal value As String)
            ' Writes go only to the current user's session, so other users' values are untouched.
            HttpContext.Current.Session(_RoleFTO) = value
        End Set
    End Property

End Class
