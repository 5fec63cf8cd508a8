' Runs a SQL string on the configured admin database, passing back an open reader by reference and
' returning success.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Web


Public Class Connection
    Inherits System.Web.UI.Page
    Public Function MakeConnection(ByVal sSQLString As String, ByRef dr As SqlDataReader) As Boolean

        Dim cn As SqlConnection = Nothing
        Try
            Dim strConnection As String = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
            cn = New SqlConnection(strConnection)
            Dim _Cmd As New SqlCommand(sSQLString, cn)
            cn.Open()

            ' Closing the reader also closes the connection, so callers must close the reader.
            dr = _Cmd.ExecuteReader(CommandBehavior.CloseConnection)

            Return True
        Catch ex As Exception

            ' On failure, dr is left unchanged and the HTML-encoded error goes to the response.
            HttpContext.Current.Response.Write(HttpUtility.HtmlEncode(ex.ToString()))
            If cn IsNot Nothing Then cn.Close()
            Return False
        End Try

    End Function
End Class
