' Checks whether the tables defined by CREATE TABLE scripts in a folder match the columns of
' same-named tables in a deployment database. CheckTableStructure extracts the table name and
' column text from each script. doSQLComparison rebuilds that table as a temp table, reads its
' sys.columns rows through getTempDataTab, reads the deployed columns through CheckSysCol, and
' compares the two. Every finding is appended to the shared estr field, which errorString exposes.
' estr is never reset, so calling again on the same instance adds to the earlier report.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlTypes
Imports System.IO


Imports System.Data.SqlClient
Imports System.Configuration

Public Class TableComparer

	''' <summary>
	''' Holds the report as one CRLF-terminated message per problem. It stays Nothing when every
	''' table matches.
	''' </summary>
	Private estr As String = Nothing
	Public Function CheckTableStructure(folderLocation As String) As String

		Dim dirInfo As New DirectoryInfo(folderLocation)
		' Only the top folder is searched, and the order in which files come back sets the order
		' of the report.
		Dim sqlFiles() As FileInfo = dirInfo.GetFiles("*.sql")


		If sqlFiles.Count > 0 Then

			For Each sqlFile In sqlFiles

				Dim strSQL As String = IO.File.ReadAllText(sqlFile.FullName)
				' The prefix match is case-sensitive, so a script that writes the table name any
				' other way is reported as badly formatted.
				Dim index1 As Integer = strSQL.IndexOf("CREATE TABLE [dbo].[")
				If index1 = -1 Then
					estr = estr & sqlFile.Name & " sql file is incorrectly formatted." & vbCr & vbLf
					Continue For
				End If
				' Example: "CREATE TABLE [dbo].[Orders]" finds the prefix at 0, so index1 becomes
				' 20; the next "]" is at 26, which makes TableName "Orders".
				index1 = index1 + Len("CREATE TABLE [dbo].[")

				Dim index2 As Integer = strSQL.IndexOf("]", index1)
				Dim TableName As String = strSQL.Substring(index1, index2 - index1)


				Dim TableFields As String = Nothing
				' When "ANSI_PADDING OFF" appears, the column text runs from the first "(" to 10
				' characters before its last occurrence. For example, "(" at 27 and lendex 500
				' give a length of 463.
				Dim lendex As String = strSQL.LastIndexOf("ANSI_PADDING OFF")
				If lendex > 0 Then
					TableFields = strSQL.Substring(strSQL.IndexOf("("), lendex - (strSQL.IndexOf("(")) - 10)
				Else
					' Without that marker, the text runs from the first "(" to the last ")", and
					' the +1 keeps the closing parenthesis.
					TableFields = strSQL.Substring(strSQL.IndexOf("("), (strSQL.LastIndexOf(")") - strSQL.IndexOf("(")) + 1)
				End If

				doSQLComparison(TableFields, TableName)
			Next sqlFile

			' Returns the accumulated report, which is Nothing when no problem was found.
			Return errorString
		Else
			'folder has not been set up warn the user!
			Return "The sql files have not been set up"
		End If


	End Function


	Public Sub doSQLComparison(ByVal TableFields As String, ByVal TableName As String)

		Dim sql As String = Nothing
		Dim tableNameFromFile As String = TableName
		'create table in temp db
		TableName = "tempdb..#" & TableName
		' One batch drops any leftover temp table of this name, creates it from TableFields as
		' given, and then reads its columns. TableFields must therefore be a valid parenthesised
		' column list.
		sql = " IF OBJECT_ID('" & TableName & "') IS NOT NULL DROP TABLE " & TableName & " CREATE TABLE " & TableName & " " & TableFields
		' Rows are ordered by name, so the pairs below line up alphabetically. This only works if
		' sysDT comes back in the same order.
		sql = sql & "SELECT * FROM tempdb.sys.columns WHERE        (object_id = OBJECT_ID('" & TableName & "'))" & "ORDER BY name"
		' The result is Nothing if any part of the batch fails, and that case leads to the
		' "incorrectly formatted" message below.
		Dim tempTab As sysCheckData.DataTable2DataTable = getTempDataTab(sql)

		' For an unknown table, CheckSysCol returns Nothing and logs its own line, so that table
		' gets two report lines.
		Dim sysDT As sysCheckData.DataTable1DataTable = CheckSysCol(tableNameFromFile)

		If Not (IsNothing(sysDT)) Then

			If Not (IsNothing(tempTab)) Then

				' Attributes are compared only when the column counts match. Otherwise getColumns
				' reports names found on one side only.
				If tempTab.Count = sysDT.Count Then


					For c As Integer = 0 To tempTab.Count - 1

						' Because columns are paired by index, a single renamed column can shift
						' later pairs. For example, A,B,C against A,C,D flags both (B,C) and
						' (C,D).
						If tempTab(c).name <> sysDT(c).name Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error:  Column Name " & tempTab(c).name & " " & sysDT(c).name & "do not match" & vbCr & vbLf
						End If


						If tempTab(c).system_type_id <> sysDT(c).system_type_id Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with systemTypeId " & tempTab(c).system_type_id.ToString() & " " & sysDT(c).system_type_id.ToString() & "do not match" & vbCr & vbLf
						End If

						If tempTab(c).user_type_id <> sysDT(c).user_type_id Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with user_type_id " & tempTab(c).user_type_id.ToString() & " " & sysDT(c).user_type_id.ToString() & "do not match" & vbCr & vbLf
						End If


						If tempTab(c).precision <> sysDT(c).precision Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with precision " & tempTab(c).precision.ToString() & " " & sysDT(c).precision.ToString() & "do not match" & vbCr & vbLf
						End If


						If tempTab(c).scale <> sysDT(c).scale Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with scale " & tempTab(c).scale.ToString() & " " & sysDT(c).scale.ToString() & "do not match" & vbCr & vbLf
						End If


						'probably need rules depending on collation of base table
						If IsDBNull(tempTab(c).collation_name) Then
							' Collation is DBNull for non-character columns. A mismatch is
							' reported when only one side is null, and the values are compared
							' only when both are set.
							If IsDBNull(sysDT(c).collation_name) Then
								'' skip
							Else
								estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with collation_name -- values do not match" & vbCr & vbLf
							End If

						Else

							If IsDBNull(sysDT(c).collation_name) Then
								estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with collation_name -- values do not match" & vbCr & vbLf

							Else

								If tempTab(c).collation_name <> sysDT(c).collation_name Then
									estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with collation_name " & tempTab(c).collation_name & " " & sysDT(c).collation_name & "do not match" & vbCr & vbLf
								End If
							End If

						End If


						If tempTab(c).is_nullable <> sysDT(c).is_nullable Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with is_nullable " & vbCr & vbLf
						End If


						If tempTab(c).is_ansi_padded <> sysDT(c).is_ansi_padded Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with is_ansi_padded " & tempTab(c).is_ansi_padded.ToString() & " " & sysDT(c).is_ansi_padded.ToString() & " do not match" & vbCr & vbLf
						End If


						If tempTab(c).is_identity <> sysDT(c).is_identity Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with is_identity " & tempTab(c).is_identity.ToString() & " " & sysDT(c).is_identity.ToString() & " do not match" & vbCr & vbLf
						End If


						' sys.columns gives max_length in bytes, so nvarchar(10) reads 20 and a
						' (max) column reads -1.
						If tempTab(c).max_length <> sysDT(c).max_length Then
							estr = estr & "Table: " & tableNameFromFile + " Column Error: " & tempTab(c).name & " problem with max_length " & tempTab(c).max_length.ToString() & " " & sysDT(c).max_length.ToString() & " do not match" & vbCr & vbLf
						End If

					Next c
				Else
					estr = (estr & tableNameFromFile) + " wrong number of columns" & vbCr & vbLf
					getColumns(tempTab, sysDT)
				End If
			Else
				estr = (estr & tableNameFromFile) + " sql file is incorrectly formatted.  Remove contraint information and try again." & vbCr & vbLf
			End If
		Else
			estr = estr & tableNameFromFile & " problem with .sql file for " & tableNameFromFile & vbCr & vbLf
		End If
    End Sub

	''' <summary>
	''' Only the side with more columns is scanned. For example, a file with A,B,C against a server
	''' with A,D reports B and C, but not D.
	''' </summary>
	Public Sub getColumns(ByVal tempDT As sysCheckData.DataTable2DataTable, ByVal sysDT As sysCheckData.DataTable1DataTable)


		Dim tableCols As ArrayList
		If tempDT.Count > sysDT.Count Then
			tableCols = New ArrayList()

			If (sysDT.Count > 0) Then
				For c As Integer = 0 To sysDT.Count - 1
					tableCols.Add(sysDT(c).name)
				Next c


			End If

			For c As Integer = 0 To tempDT.Count - 1

				' ArrayList.IndexOf uses String.Equals, so the name match is exact and
				' case-sensitive.
				If tableCols.IndexOf(tempDT(c).name) = -1 Then
					estr = estr & "     Missing Column: " + tempDT(c).name & " does not exist on server" & vbCr & vbLf
				End If

			Next c


		Else
			If sysDT.Count > tempDT.Count Then


				Dim sysCols As ArrayList = New ArrayList()

				If (tempDT.Count > 0) Then
					For c As Integer = 0 To tempDT.Count - 1
						sysCols.Add(tempDT(c).name)
					Next c
				End If

				For c As Integer = 0 To sysDT.Count - 1

					If sysCols.IndexOf(sysDT(c).name) = -1 Then
						estr = estr & "     Missing Column: " + sysDT(c).name & " does not exist in sql file table" & vbCr & vbLf
					End If

				Next c

			End If
		End If

	End Sub

	Public ReadOnly Property errorString() As String
		Get
			Return estr
		End Get
	End Property

	Public Function getTempDataTab(ByVal sqlText As String) As sysCheckData.DataTable2DataTable

		' The typed adapter supplies only the connection. Its select command is replaced by
		' sqlText.
		Dim DBAdapter As New sysCheckDataTableAdapters.DataTable2TableAdapter()

		Dim DBTable As New sysCheckData.DataTable2DataTable()
		DBAdapter.Connection.Open()



		'Create a DataReader
		DBAdapter.Adapter.SelectCommand = New SqlCommand(sqlText, DBAdapter.Connection)
		Dim DBReader As SqlDataReader
		Try
			' Any exception, including a rejected temp CREATE, is caught and turned into Nothing
			' for the caller to report.
			DBReader = DBAdapter.Adapter.SelectCommand.ExecuteReader()
			DBTable.Load(DBReader)
			DBReader.Close()
			DBAdapter.Connection.Close()
			Return DBTable
		Catch ex As Exception
			DBAdapter.Connection.Close()
			Return Nothing
		End Try

	End Function


	Private Function CheckSysCol(ByVal tableName As String) As sysCheckData.DataTable1DataTable
		' dataAdapter for SQL Table
		Dim cAdapter = New sysCheckDataTableAdapters.DataTable1TableAdapter()
		Dim DBTable As sysCheckData.DataTable1DataTable

		Dim myTable As New SysTablesBLL()
		' An id of 0 is taken to mean that the deployment database has no table with this name.
		Dim sysTableId As Integer = myTable.getTableIdByName(tableName)

		If sysTableId <> 0 Then
			DBTable = cAdapter.GetDataByTableId(sysTableId)
			Return DBTable
		Else

			estr = estr & " " & tableName & " does not exist on deployment db." & vbCr & vbLf
			Return Nothing
		End If

	End Function

	Private Sub cleanup(ByVal tableName As String)
		'drop the temp table created
		Dim sql As String = Nothing
		' tableName needs the "tempdb..#" form used in doSQLComparison so that OBJECT_ID can find
		' the temp table.
		sql = " IF OBJECT_ID('" & tableName & "') IS NOT NULL DROP TABLE " & tableName

		ExecuteSQLStmt(sql)

	End Sub

	Private Sub ExecuteSQLStmt(ByVal sql As String)
		Dim myReader As SqlDataReader = Nothing

		' connect to Admin DB
		Dim dbConnection As New SqlConnection()
		Dim dbCommand As SqlCommand = Nothing
		' If the AdminDBConnectionString entry is absent, this throws before any SQL runs.
		Dim connstring As String = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString

		dbConnection.ConnectionString = connstring
		dbConnection.Open()

		dbCommand = New SqlCommand(sql, dbConnection)
		Try
			' A SqlException from the statement is discarded.
			dbCommand.ExecuteNonQuery()
		Catch exp As SqlException
		End Try
	End Sub

End Class
