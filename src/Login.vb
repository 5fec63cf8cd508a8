' Finds the ID of the person treated as logged in: an admin login with no primary student ID gets
' the company's AdminUserID from the admin database, and any other call returns
' SessionCompany.StudentIdPrimary.
Imports System.Data.SqlClient
Imports System.Configuration

Public Class Login

    Public Function GetIdOfPersonLoggedInV3(ByVal LoginType As String, ByVal StudentIdPrimary As String, ByVal nCompanyId As Int16) As String

        Dim studentcmd As SqlClient.SqlCommand
        Dim sql As String = String.Empty
        Dim sStudentId As String = String.Empty

        Dim connectionString As String = String.Empty

        'Get the ADMIN dB connection

        connectionString = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString

        Dim studentcnn As SqlClient.SqlConnection

        studentcnn = New SqlClient.SqlConnection(connectionString)
        ' Open runs before Try, so if it fails the Finally is skipped; it opens even when only the
        ' session value is used.
        studentcnn.Open()
        Try

        If (LCase(LoginType) = "admin" And StudentIdPrimary = String.Empty) Then

            sql = "SELECT AdminUserID FROM tblCompanyLocation WHERE CompanyId =  @CompanyId "


            studentcmd = New SqlClient.SqlCommand(sql, studentcnn)
            studentcmd.Parameters.Add(New SqlClient.SqlParameter("@CompanyId", nCompanyId))
            ' ExecuteScalar gives the first column of the first matching row, or Nothing if no
            ' location matches.
            sStudentId = studentcmd.ExecuteScalar()


        Else
            sStudentId = SessionCompany.StudentIdPrimary

        End If


        Finally
            studentcnn.Close()
            studentcnn.Dispose()
        End Try

        Return sStudentId
    End Function
End Class
