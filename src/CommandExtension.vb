''' <summary>
''' Executes the command and reports whether its scalar result is not Nothing.
''' </summary>
Module CommandExtension
    Public Function MyExecuteScalar(sqlCommand As SqlClient.SqlCommand) As Boolean
        Return sqlCommand.ExecuteScalar() IsNot Nothing
    End Function
End Module
