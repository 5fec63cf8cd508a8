Imports System.IO
Imports System.Web
Imports NUnit.Framework

''' <summary>The session loaders, the login id and the page queries.</summary>
Public Class SessionTests

    <Test>
    Public Sub LoadsCompanyIntoSession()
        AspNetHost.Run(Function()
                           Db.Company()
                           ' The company id is passed as an integer, followed by a login id, a
                           ' login type and four numbers. DepartmentId is expected to be "1", the
                           ' first of those numbers, stored as a string.
                           SessionCompany.AssignVariablesV1(7, "u1", "admin", 1, 2, 3, 4)
                           Assert.AreEqual("Acme", SessionCompany.CompanyName)
                           Assert.AreEqual("http://acme.example", SessionCompany.CompanyURL)
                           Assert.AreEqual("Division", SessionCompany.DepartmentLabel)
                           Assert.AreEqual("help@acme.example", SessionCompany.eMailAddress)
                           Assert.AreEqual("1", SessionCompany.DepartmentId)

                           ' V2 takes the id as a string and also records the login type. For the
                           ' same company it yields a different department label from V1, so the
                           ' two loaders are not interchangeable.
                           SessionCompany.AssignVariablesV2("7", "supervisor")
                           Assert.AreEqual("supervisor", SessionCompany.LoginType)
                           Assert.AreEqual("Bureau", SessionCompany.DepartmentLabel)
                           Assert.AreEqual("Team", SessionCompany.TeamLabel)
                           ' Booleans come back as the strings "True" or "False", which is why
                           ' this assertion compares text.
                           Assert.AreEqual("True", SessionCompany.UseOrganizationHierarchy)
                           Assert.AreEqual("noreply@mailer.example", SessionCompany.DefaultSendingAddress)
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub ConfigureItemsSwitchModules()
        AspNetHost.Run(Function()
                           Db.Company()
                           Db.Exec("INSERT INTO tblSetupConfigureItems (CompanyId, Name, Status) VALUES (7, 'ClassroomConfigured', 'False')")
                           Db.Exec("INSERT INTO tblSetupConfigureItems (CompanyId, Name, Status) VALUES (8, 'FTOConfigured', 'False')")
                           ' Only company 7's items count. Its Classroom item 'False' switches
                           ' classroom off, the FTO item belongs to company 8 so FTO stays on, and
                           ' Certificates has no row and reads as configured.
                           SessionConfigure.AssignVariablesV2(7)
                           Assert.IsFalse(SessionConfigure.ClassroomConfigured)
                           Assert.IsTrue(SessionConfigure.FTOConfigured)
                           Assert.IsTrue(SessionConfigure.CertificatesConfigured)
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' Adds a Supervisor row with every asserted column set, and an 'All' row whose inverse colour
    ''' is already stored with '#'.
    ''' </summary>
    Private Shared Sub Themes()
        Db.Company()
        Db.Exec("INSERT INTO tblTheme (ThemeId, CompanyId, ThemeAssign, PageTitle, PageWidth, TableLineInverseColor, NameforCertificate, StudentListNameforStudents, StudentListNameforCompetency) VALUES (1, 7, 'Supervisor', 'Supervisors', 1000, 'ABCDEF', 'Badge', 'Officers', 'Skills')")
        Db.Exec("INSERT INTO tblTheme (ThemeId, CompanyId, ThemeAssign, PageTitle, PageWidth, TableLineInverseColor, StudentListNameforStudents) VALUES (2, 7, 'All', 'Everyone', 950, '#111111', 'People')")
    End Sub

    <Test>
    Public Sub LoadsLoginTypeTheme()
        AspNetHost.Run(Function()
                           Themes()
                           ' SessionTheme keeps stored values as they are, e.g. ABCDEF without
                           ' '#', while SessionCompanyTheme's Appear property adds the prefix.
                           SessionTheme.AssignVariables("7", "Supervisor")
                           Assert.AreEqual("Supervisors", SessionTheme.PageTitle)
                           Assert.AreEqual("1000", SessionTheme.PageWidth)
                           Assert.AreEqual("ABCDEF", SessionTheme.TableLineInverseColor)

                           SessionCompanyTheme.AssignVariables("7", "Supervisor")
                           Assert.AreEqual("#ABCDEF", SessionCompanyTheme.AppearTableLineInverseColor)
                           Assert.AreEqual("1000", SessionCompanyTheme.PageWidth)

                           ' The placeholder loader's V1 takes the company as an integer and V2
                           ' takes it as a string; both read the Supervisor row.
                           SessionThemePlaceHolderName.AssignVariables(7, "Supervisor")
                           Assert.AreEqual("Badge", SessionThemePlaceHolderName.NameforCertificate)
                           SessionThemePlaceHolderName.AssignVariablesV2("7", "Supervisor")
                           Assert.AreEqual("Officers", SessionThemePlaceHolderName.StudentListNameforStudents)
                           Assert.AreEqual("Skills", SessionThemePlaceHolderName.StudentListNameforCompetency)
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub ThemeFallsBackToAllRowThenDefaults()
        AspNetHost.Run(Function()
                           Themes()
                           ' Instructor has no row, so the capitalised 'All' row answers;
                           ' HeaderTests matches a lower-case 'all' the same way.
                           SessionTheme.AssignVariables("7", "Instructor")
                           Assert.AreEqual("Everyone", SessionTheme.PageTitle)
                           Assert.AreEqual("950", SessionTheme.PageWidth)
                           SessionCompanyTheme.AssignVariables("7", "Instructor")
                           ' '#111111' is stored with its prefix and comes back unchanged, so '#'
                           ' is added only when it is missing.
                           Assert.AreEqual("#111111", SessionCompanyTheme.AppearTableLineInverseColor)
                           Assert.AreEqual("Everyone", SessionCompanyTheme.TitleText)
                           SessionThemePlaceHolderName.AssignVariables(7, "Instructor")
                           Assert.AreEqual("People", SessionThemePlaceHolderName.StudentListNameforStudents)

                           Db.Exec("DELETE FROM tblTheme")
                           ' Called before the theme load. With no theme rows, the expected page
                           ' title is the company name and ThemeId is "-1".
                           SessionCompany.AssignVariablesV2("7", "Instructor")
                           SessionTheme.AssignVariables("7", "Instructor")
                           Assert.AreEqual("-1", SessionTheme.ThemeId)
                           Assert.AreEqual("Acme", SessionTheme.PageTitle)
                           ' The default width here is 1000, while HeaderMenu's style block
                           ' defaults to 900.
                           Assert.AreEqual("1000", SessionTheme.PageWidth)
                           SessionCompanyTheme.AssignVariables("7", "Instructor")
                           Assert.AreEqual("#F4F3EE", SessionCompanyTheme.AppearTableLineInverseColor)
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' Drops tblTheme and expects the load to write a plain error message into the response instead
    ''' of exception text.
    ''' </summary>
    <Test>
    Public Sub ThemeErrorPageShowsNoExceptionText()
        AspNetHost.Run(Function()
                           Db.Exec("DROP TABLE tblTheme")
                           Try
                               SessionTheme.AssignVariables("7", "Supervisor")
                           Finally
                               ' Recreates the table from its schema script whether or not the
                               ' load throws, so later tests find it.
                               Db.Exec(File.ReadAllText(Path.Combine(Db.SchemaFolder(), "tblTheme.sql")))
                           End Try
                           HttpContext.Current.Response.Flush()
                           StringAssert.Contains("The tblTheme does not exist, or has not been set up corectly.", AspNetHost.Page.ToString())
                           StringAssert.DoesNotContain("Exception", AspNetHost.Page.ToString())
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' Admin with an empty id gets "adm1" for company 7, and a given id is returned as is. A
    ''' student login gets the session's StudentIdPrimary, "42", despite the empty argument.
    ''' </summary>
    <Test>
    Public Sub AdminLoginGetsCompanyAdminOthersTheSessionStudent()
        AspNetHost.Run(Function()
                           Db.Company()
                           SessionCompany.StudentIdPrimary = "42"
                           Assert.AreEqual("adm1", New Login().GetIdOfPersonLoggedInV3("Admin", String.Empty, 7))
                           Assert.AreEqual("42", New Login().GetIdOfPersonLoggedInV3("Admin", "42", 7))
                           Assert.AreEqual("42", New Login().GetIdOfPersonLoggedInV3("student", String.Empty, 7))
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub PageQueriesReadValues()
        AspNetHost.Run(Function()
                           Db.Company()
                           Dim dr As SqlClient.SqlDataReader = Nothing
                           ' MakeConnection returns success and hands the open reader back ByRef;
                           ' the caller reads it and closes it.
                           Assert.IsTrue(New Connection().MakeConnection("SELECT CompanyName FROM tblCompany WHERE CompanyId = 7", dr))
                           Assert.IsTrue(dr.Read())
                           Assert.AreEqual("Acme", dr("CompanyName"))
                           dr.Close()
                           ' GetValue returns the single value a query yields. These queries have
                           ' no WHERE clause, so the answer depends on what tblCompany holds.
                           Assert.AreEqual("Acme", New IncludeFunctions2().GetValue("SELECT CompanyName FROM tblCompany"))
                           Assert.AreEqual("smtp.acme.example", New IncludeFunctions3().GetValue("SELECT SMTPLocation FROM tblCompany"))
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub MakeConnectionFailsOnBadStatement()
        AspNetHost.Run(Function()
                           Dim dr As SqlClient.SqlDataReader = Nothing
                           ' A failing statement is expected to return False and leave the reader
                           ' Nothing, so callers check the result before reading.
                           Assert.IsFalse(New Connection().MakeConnection("SELECT * FROM tblMissing", dr))
                           Assert.IsNull(dr)
                           Return Nothing
                       End Function)
    End Sub

End Class
