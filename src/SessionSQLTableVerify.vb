' Exposes one per-session string flag through a Shared property that reads and writes the current
' request's session state.
Imports Microsoft.VisualBasic
Imports System.Web

Public Class SessionSQLTableVerify

    Private Shared _FTOAdmin_IsVerified As String = "FTOAdmin_IsVerified"
    Public Shared Property FTOAdmin_IsVerified() As String
        Get
            ' An absent entry reads as String.Empty, never Nothing.
            If HttpContext.Current.Session(_FTOAdmin_IsVerified) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_FTOAdmin_IsVerified).ToString
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_FTOAdmin_IsVerified) = value
        End Set
    End Property

End Class
