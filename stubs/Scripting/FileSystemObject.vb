' Stand-in for the Windows scripting runtime's COM class Scripting.FileSystemObject, which Mono
' has no COM for. VB's CreateObject finds this class by its ProgId; it holds only FileExists.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function FileExists(path As String) As Boolean
        Return System.IO.File.Exists(path)
    End Function
End Class
