Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.SessionState

''' <summary>
''' Runs test code inside an ASP.NET application domain (bin/site beside the test assembly), each
''' call with a request of its own and a new session, as a page of the application runs.
''' </summary>
Public Class AspNetHost
    Inherits MarshalByRefObject

    Private Shared host As AspNetHost

    ''' <summary>What the current request has written to its page.</summary>
    Public Shared Page As StringWriter

    Public Shared Function Run(body As Func(Of Object)) As Object
        If host Is Nothing Then
            Dim output As String = Path.GetDirectoryName(GetType(AspNetHost).Assembly.Location)
            Dim root As String = Path.Combine(output, "site")
            Directory.CreateDirectory(Path.Combine(root, "bin"))
            For Each dll In Directory.GetFiles(output, "*.dll")
                File.Copy(dll, Path.Combine(root, "bin", Path.GetFileName(dll)), True)
            Next
            File.Copy(Path.Combine(output, "web.config"), Path.Combine(root, "web.config"), True)
            host = CType(ApplicationHost.CreateApplicationHost(GetType(AspNetHost), "/", root), AspNetHost)
        End If
        Return host.Invoke(body)
    End Function

    Public Function Invoke(body As Func(Of Object)) As Object
        Page = New StringWriter()
        Dim context As New HttpContext(New SimpleWorkerRequest("Default.aspx", "", Page))
        SessionStateUtility.AddHttpSessionStateToContext(context, New HttpSessionStateContainer("s1", New SessionStateItemCollection(), New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionStateMode.InProc, False))
        HttpContext.Current = context
        Try
            Return body()
        Finally
            HttpContext.Current = Nothing
        End Try
    End Function

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

End Class
