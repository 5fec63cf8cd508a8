Imports System.Data.SqlClient
Imports System.IO

''' <summary>Rows for the tests, written through SqlClient to the database of AdminDBConnectionString.</summary>
Public Module Db

    ''' <summary>The project's db/ folder of table scripts.</summary>
    Public Function SchemaFolder() As String
        ' The search climbs from the base directory until a folder holds db/tblCompany.sql. If no
        ' folder up to the root has that file, Parent becomes Nothing and the next FullName throws
        ' NullReferenceException.
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(folder.FullName, "db", "tblCompany.sql"))
            folder = folder.Parent
        End While
        Return Path.Combine(folder.FullName, "db")
    End Function

    Private Function Command(sql As String, values As Object()) As SqlCommand
        Dim cn As New SqlConnection(Configuration.ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString)
        Dim cmd As New SqlCommand(sql, cn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        cn.Open()
        Return cmd
    End Function

    Public Sub Exec(sql As String, ParamArray values As Object())
        Using cmd = Command(sql, values)
            cmd.ExecuteNonQuery()
            ' Disposing the command does not close its connection, so it is closed explicitly
            ' here.
            cmd.Connection.Close()
        End Using
    End Sub

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cmd = Command(sql, values)
            ' Assigning to the function name, instead of returning, lets the connection close
            ' before the method returns. ExecuteScalar gives the first column of the first row, or
            ' Nothing when there are no rows.
            Scalar = cmd.ExecuteScalar()
            cmd.Connection.Close()
        End Using
    End Function

    ''' <summary>Empties every table of the schema.</summary>
    Public Sub Clear()
        For Each script In Directory.GetFiles(SchemaFolder(), "*.sql")
            ' The table name is taken from the script's file name, so tblCompany.sql gives DELETE
            ' FROM tblCompany.
            Exec("DELETE FROM " & Path.GetFileNameWithoutExtension(script))
        Next
    End Sub
    ''' <summary>Company 7 with its location, password recovery and organisation rows.</summary>
    Public Sub Company()
        ' Clearing first makes these fixed-key rows the only ones, so company 7 cannot clash with
        ' rows left by an earlier test.
        Clear()
        Exec("INSERT INTO tblCompany (CompanyId, CompanyName, MasterLoginName, MasterLoginPassword, FolderName, HostingType, SMTPLocation) VALUES (7, 'Acme', 'master', 'secret', 'acme', 'Hosted', 'smtp.acme.example')")
        Exec("INSERT INTO tblCompanyLocation (CompanyId, AdminUserID, CompanyURL, AdminFirstName, AdminLastName, NumberofLevels, DepartmentLabel, SectionLabel, GroupLabel, LocationLabel) VALUES (7, 'adm1', 'http://acme.example', 'Ann', 'Lee', 3, 'Division', 'Section', 'Group', 'Site')")
        Exec("INSERT INTO tblPasswordRecovery (CompanyId, eMailAddress, RecoverySubject, RecoveryBody) VALUES (7, 'help@acme.example', 'Reset', 'Your password')")
        Exec("INSERT INTO tblSetupOrganization (NumberOflevels, DepartmentLabel, UnitLabel, TeamLabel, UseOrganizationHierarchy, UseParentChild) VALUES (4, 'Bureau', 'Unit', 'Team', 1, 0)")
    End Sub

End Module
