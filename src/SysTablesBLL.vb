Public Class SysTablesBLL

    ''' <summary>
    ''' The object_id of the deployed table of that name, or 0 when there is none.
    ''' </summary>
    Public Function getTableIdByName(ByVal tableName As String) As Integer
        Dim tables As sysCheckData.tablesDataTable = New sysCheckDataTableAdapters.tablesTableAdapter().GetDataByTableName(tableName)
        If tables.Count = 0 Then Return 0
        Return tables(0).object_id
    End Function

End Class
