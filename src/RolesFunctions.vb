Public Class RolesFunctions

    ''' <summary>
    ''' Makes RoleId the session's current role and stores each of its permissions of the company
    ''' in the session under the permission's name, the key that the SessionCurrentRole flag of that
    ''' name reads. Flags of an earlier role stay until set again.
    ''' </summary>
    Public Sub AssignAllRolesV2(ByVal RoleId As String, ByVal CompanyId As String)
        SessionCurrentRole.RoleId = RoleId
        ' Role ids are numbers: any other value, such as administratordefault, has no permission rows.
        If Not IsNumeric(RoleId) Then Return

        Using cn As New SqlClient.SqlConnection(Configuration.ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
            Using cmd As SqlClient.SqlCommand = cn.CreateCommand()
                cmd.CommandText = "SELECT PermissionName, IsOn FROM tblRoles_RolePermissions WHERE RoleId = @RoleId AND CompanyId = @CompanyId"
                cmd.Parameters.AddWithValue("@RoleId", CInt(RoleId))
                cmd.Parameters.AddWithValue("@CompanyId", CInt(CompanyId))
                cn.Open()
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While dr.Read()
                        Web.HttpContext.Current.Session(dr("PermissionName").ToString()) = CBool(dr("IsOn"))
                    End While
                End Using
            End Using
        End Using
    End Sub

End Class
