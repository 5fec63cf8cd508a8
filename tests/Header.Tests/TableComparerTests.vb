Imports System.IO
Imports NUnit.Framework

''' <summary>Table scripts in a folder against the deployed database.</summary>
Public Class TableComparerTests

    <Test>
    Public Sub DeployedSchemaMatchesItsScripts()
        AspNetHost.Run(Function()
                           ' CheckTableStructure returns Nothing when every script in the folder
                           ' matches the deployed database, and a report string otherwise.
                           Assert.IsNull(New TableComparer().CheckTableStructure(Db.SchemaFolder()))
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub ReportsDifferences()
        AspNetHost.Run(Function()
                           ' A fresh, uniquely named temp folder with no scripts yields the fixed
                           ' message below.
                           Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "scripts-" & Guid.NewGuid().ToString("N"))).FullName
                           Assert.AreEqual("The sql files have not been set up", New TableComparer().CheckTableStructure(folder))

                           ' Each script breaks one thing: a.sql changes LoginType's type and
                           ' length, b.sql names a table that is not deployed, c.sql adds an Extra
                           ' column, and d.sql lacks the expected script format. All problems land
                           ' in one report.
                           Dim script = File.ReadAllText(Path.Combine(Db.SchemaFolder(), "tblCurrentRole.sql"))
                           File.WriteAllText(Path.Combine(folder, "a.sql"), script.Replace("[LoginType] [nvarchar](50)", "[LoginType] [varchar](60)"))
                           File.WriteAllText(Path.Combine(folder, "b.sql"), script.Replace("tblCurrentRole", "tblNotDeployed"))
                           File.WriteAllText(Path.Combine(folder, "c.sql"), File.ReadAllText(Path.Combine(Db.SchemaFolder(), "tblStudentRoles.sql")).Replace("[RoleId] [int] NULL", "[RoleId] [int] NULL, [Extra] [bit] NULL"))
                           File.WriteAllText(Path.Combine(folder, "d.sql"), "CREATE TABLE Unmarked (Id int)")
                           Dim report = New TableComparer().CheckTableStructure(folder)
                           StringAssert.Contains("d.sql sql file is incorrectly formatted.", report)
                           ' Each pair puts the script's value before the deployed one: 60 from
                           ' the edited varchar(60) against 100, the byte length of nvarchar(50).
                           StringAssert.Contains("Table: tblCurrentRole Column Error: LoginType problem with systemTypeId 167 231", report)
                           StringAssert.Contains("LoginType problem with max_length 60 100", report)
                           StringAssert.Contains("tblNotDeployed does not exist on deployment db.", report)
                           ' c.sql's extra column is reported both as a column-count mismatch and
                           ' as a missing column.
                           StringAssert.Contains("tblStudentRoles wrong number of columns", report)
                           StringAssert.Contains("Missing Column: Extra does not exist on server", report)
                           Return Nothing
                       End Function)
    End Sub

End Class
