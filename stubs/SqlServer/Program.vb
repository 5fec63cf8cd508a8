' Stand-in for SQL Server: a TDS server on 127.0.0.1 that hands each statement on to SQLite.
' Usage: SqlServer --port 14330 script.sql [more.sql ...]  (a line holding only GO ends a batch)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Module Program

    Function Main(args As String()) As Integer
        Dim port As Integer = 14330
        Dim scripts As New List(Of String)
        Dim i As Integer = 0
        While i < args.Length
            If args(i) = "--port" Then
                port = CInt(args(i + 1))
                i += 1
            Else
                scripts.Add(args(i))
            End If
            i += 1
        End While

        ' The database is a new SQLite file for each process, deleted before the scripts load, so
        ' no data outlives a run, unlike SQL Server, whose databases persist.
        Engine.DbPath = Path.Combine(Path.GetTempPath(), "sqlserver-standin-" & Environment.ProcessId & ".db")
        File.Delete(Engine.DbPath)
        Dim loader As New Engine()
        For Each script In scripts
            For Each batch In Regex.Split(File.ReadAllText(script), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                For Each result In loader.Execute(batch, Nothing)
                    If result.ErrorMessage IsNot Nothing Then
                        Console.Error.WriteLine(script & ": " & result.ErrorMessage)
                        Return 1
                    End If
                Next
            Next
        Next
        loader.Close()

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Call New TdsSession(client).Run())
            worker.IsBackground = True
            worker.Start()
        Loop
    End Function

End Module
