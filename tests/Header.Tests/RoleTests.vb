Imports NUnit.Framework

''' <summary>The current role, the role tables and the default permission set.</summary>
Public Class RoleTests

    ''' <summary>
    ''' Seeds student 42 with an Instructor theme, classroom configuration off and three grants.
    ''' Role 3 has the Organization tab on and Setup off, and role 2 has the Live tab on, so a
    ''' role-3 login should show neither Setup nor Live.
    ''' </summary>
    Private Shared Sub Student()
        Db.Company()
        Db.Exec("INSERT INTO tblStudent (StudentIdPrimary, StudentId, CompanyId, FirstName, LastName) VALUES (42, 'S42', 7, 'Sam', 'Spade')")
        Db.Exec("INSERT INTO tblTheme (ThemeId, CompanyId, ThemeAssign, PageWidth, StudentListNameforStudents) VALUES (1, 7, 'Instructor', 1100, 'Officers')")
        Db.Exec("INSERT INTO tblSetupConfigureItems (CompanyId, Name, Status) VALUES (7, 'ClassroomConfigured', 'False')")
        Db.Exec("INSERT INTO tblRoles_RolePermissions (CompanyId, RoleId, RolePermissionId, RoleName, PermissionName, IsOn) VALUES (7, 3, 1, 'Instructor', 'RoleOrganizationTab', 1)")
        Db.Exec("INSERT INTO tblRoles_RolePermissions (CompanyId, RoleId, RolePermissionId, RoleName, PermissionName, IsOn) VALUES (7, 3, 2, 'Instructor', 'RoleSetupTab', 0)")
        Db.Exec("INSERT INTO tblRoles_RolePermissions (CompanyId, RoleId, RolePermissionId, RoleName, PermissionName, IsOn) VALUES (7, 2, 3, 'Supervisor', 'RoleLiveTab', 1)")
        ' The signed-in user's company, as the host puts it in the session at login.
        SessionCompany.CompanyID = "7"
    End Sub

    <Test>
    Public Sub RecordsRoleAndRefreshesSession()
        AspNetHost.Run(Function()
                           Student()
                           ' Role 2 with string id S42: the test expects True, the company name
                           ' loaded, and S42 resolved to primary id "42" in the session.
                           Assert.IsTrue(New HeaderMenu().AssignAllRolesAndThemesV1("Instructor", String.Empty, "S42", "2", "7"))
                           Assert.AreEqual("Acme", SessionCompany.CompanyName)
                           Assert.AreEqual("42", SessionCompany.StudentIdPrimary)

                           ' Switching to role 3 replaces the current-role row rather than adding
                           ' one, so S42 keeps exactly one row and its RoleId becomes 3.
                           Assert.IsTrue(New HeaderMenu().AssignAllRolesAndThemesV2("Instructor", String.Empty, "S42", "3", "7"))
                           Assert.AreEqual(1, Db.Scalar("SELECT count(1) FROM tblCurrentRole WHERE StudentId = 'S42'"))
                           Assert.AreEqual(3, Db.Scalar("SELECT RoleId FROM tblCurrentRole WHERE StudentId = 'S42'"))
                           ' The theme and placeholder values come from the 'Instructor' row,
                           ' matched by the login type argument, and classroom configuration comes
                           ' from the company's items.
                           Assert.AreEqual("1100", SessionCompanyTheme.PageWidth)
                           Assert.AreEqual("Officers", SessionThemePlaceHolderName.StudentListNameforStudents)
                           Assert.IsFalse(SessionConfigure.ClassroomConfigured)
                           Assert.AreEqual("3", SessionCurrentRole.RoleId)
                           ' Tab flags follow role 3's grants only: Organization with IsOn 1 is
                           ' true, Setup with IsOn 0 is false, and Live is false because its grant
                           ' belongs to role 2.
                           Assert.IsTrue(SessionCurrentRole.RoleOrganizationTab)
                           Assert.IsFalse(SessionCurrentRole.RoleSetupTab)
                           Assert.IsFalse(SessionCurrentRole.RoleLiveTab)
                           Return Nothing
                       End Function)
    End Sub

    <Test>
    Public Sub AdministratorDefaultLeavesCurrentRole()
        AspNetHost.Run(Function()
                           Student()
                           ' Here the primary id "42" is given and the string id is left empty.
                           ' The current-role row for S42 still gets role 2, so the student is
                           ' found from the primary id.
                           Call New HeaderMenu().AssignAllRolesAndThemesV1("Instructor", "42", String.Empty, "2", "7")
                           Assert.AreEqual(2, Db.Scalar("SELECT RoleId FROM tblCurrentRole WHERE StudentId = 'S42'"))
                           ' V3 also writes the resolved string id into the session.
                           Call New HeaderMenu().AssignAllRolesAndThemesV3("Instructor", "42", String.Empty, "3", "7")
                           Assert.AreEqual("S42", SessionCompany.StudentId)
                           ' The role id " AdministratorDefault ", padded with spaces, must leave
                           ' the current-role row at 3. The company name and role-3 tab flags are
                           ' still loaded, and the table keeps one row in all.
                           Call New HeaderMenu().AssignAllRolesAndThemesV3("admin", String.Empty, "S42", " AdministratorDefault ", "7")
                           Assert.AreEqual(1, Db.Scalar("SELECT count(1) FROM tblCurrentRole"))
                           Assert.AreEqual(3, Db.Scalar("SELECT RoleId FROM tblCurrentRole"))
                           Assert.AreEqual("Acme", SessionCompany.CompanyName)
                           Assert.IsTrue(SessionCurrentRole.RoleOrganizationTab)
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' Clears the database and fills the X template tables with four roles, one permission and one
    ''' Admin grant. It then assigns student 42 roles 3 and 9; role 9 has no template role.
    ''' </summary>
    Private Shared Sub RoleTemplates()
        Db.Clear()
        For Each role In {"Admin", "Supervisor", "Instructor", "FTO"}
            Db.Exec("INSERT INTO XRoles (RoleName, RoleDefault, CompanyId, RoleSetup) VALUES (@p0, @p0, 7, 1)", role)
        Next
        Db.Exec("INSERT INTO XRolePermissions (PermissionName, AppliesToWhatCode, Admin, CompanyId) VALUES ('RoleSetupTab', 'Setup', 1, 7)")
        Db.Exec("INSERT INTO XRoles_RolePermissions (RoleId, RolePermissionId, PermissionName, RoleName, IsOn, CompanyId) VALUES (1, 1, 'RoleSetupTab', 'Admin', 1, 7)")
        Db.Exec("INSERT INTO tblStudentRoles (StudentIdPrimary, RoleId) VALUES (42, 3)")
        Db.Exec("INSERT INTO tblStudentRoles (StudentIdPrimary, RoleId) VALUES (42, 9)")
    End Sub

    ''' <summary>
    ''' With two rows in tblRoles, the integrity check rebuilds from the templates. Four roles come
    ''' in template order, so FTO is RoleId 4 and Admin keeps RoleSetup; the permission and grant
    ''' are copied, and only the student's role 3 is kept.
    ''' </summary>
    <Test>
    Public Sub RebuildsRolesFromTemplates()
        AspNetHost.Run(Function()
                           RoleTemplates()
                           Db.Exec("INSERT INTO tblRoles (RoleName, CompanyId) VALUES ('Custom', 7)")
                           Db.Exec("INSERT INTO tblRoles (RoleName, CompanyId) VALUES ('Other', 7)")
                           Call New RolesHelper2().CheckRoleTableIntegrity()
                           Assert.AreEqual(4, Db.Scalar("SELECT count(1) FROM tblRoles"))
                           Assert.AreEqual("FTO", Db.Scalar("SELECT RoleName FROM tblRoles WHERE RoleId = 4"))
                           Assert.AreEqual(True, Db.Scalar("SELECT RoleSetup FROM tblRoles WHERE RoleId = 1"))
                           Assert.AreEqual("RoleSetupTab", Db.Scalar("SELECT PermissionName FROM tblRolePermissions"))
                           Assert.AreEqual("Admin", Db.Scalar("SELECT RoleName FROM tblRoles_RolePermissions WHERE RoleId = 1"))
                           Assert.AreEqual(1, Db.Scalar("SELECT count(1) FROM tblStudentRoles"))
                           Assert.AreEqual(3, Db.Scalar("SELECT RoleId FROM tblStudentRoles"))
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' Same templates, but with exactly four existing roles nothing is rebuilt: 'A' remains role 1,
    ''' no permissions are copied and both student roles stay. Between the two tests only the
    ''' tblRoles row count and names differ.
    ''' </summary>
    <Test>
    Public Sub FourRolesAreLeftAlone()
        AspNetHost.Run(Function()
                           RoleTemplates()
                           For Each role In {"A", "B", "C", "D"}
                               Db.Exec("INSERT INTO tblRoles (RoleName, CompanyId) VALUES (@p0, 7)", role)
                           Next
                           Call New RolesHelper2().CheckRoleTableIntegrity()
                           Assert.AreEqual("A", Db.Scalar("SELECT RoleName FROM tblRoles WHERE RoleId = 1"))
                           Assert.AreEqual(0, Db.Scalar("SELECT count(1) FROM tblRolePermissions"))
                           Assert.AreEqual(2, Db.Scalar("SELECT count(1) FROM tblStudentRoles"))
                           Return Nothing
                       End Function)
    End Sub

    ''' <summary>
    ''' ResetPermissions rebuilds the default permission set only for company 7, the session
    ''' company. Company 7's stale row goes, while company 8's definition and grant stay untouched.
    ''' </summary>
    <Test>
    Public Sub RebuildsDefaultPermissions()
        AspNetHost.Run(Function()
                           Db.Company()
                           Db.Exec("INSERT INTO tblRolePermissions (PermissionName, CompanyId) VALUES ('Stale', 7)")
                           Db.Exec("INSERT INTO tblRolePermissions (PermissionName, CompanyId) VALUES ('OtherCompany', 8)")
                           Db.Exec("INSERT INTO tblRoles_RolePermissions (CompanyId, RoleId, RolePermissionId, RoleName, PermissionName, IsOn) VALUES (8, 1, 2, 'Admin', 'OtherCompany', 1)")
                           SessionCompany.CompanyID = "7"
                           Call New RolesHelper().ResetPermissions()
                           Assert.AreEqual(0, Db.Scalar("SELECT count(1) FROM tblRolePermissions WHERE PermissionName = 'Stale'"))
                           Assert.AreEqual(1, Db.Scalar("SELECT count(1) FROM tblRolePermissions WHERE PermissionName = 'OtherCompany'"))
                           Assert.AreEqual(1, Db.Scalar("SELECT count(1) FROM tblRoles_RolePermissions WHERE PermissionName = 'OtherCompany'"))
                           ' One default permission, traced: for RoleStudentsAddOtherOrganization
                           ' the FTO grant is off and the Instructor grant is on. DepartmentTab is
                           ' expected to get no grants at all.
                           Dim grants = "SELECT IsOn FROM tblRoles_RolePermissions WHERE PermissionName = 'RoleStudentsAddOtherOrganization' AND RoleName = @p0"
                           Assert.AreEqual(False, Db.Scalar(grants, "FTO"))
                           Assert.AreEqual(True, Db.Scalar(grants, "Instructor"))
                           Assert.AreEqual(0, Db.Scalar("SELECT count(1) FROM tblRoles_RolePermissions WHERE PermissionName = 'DepartmentTab'"))
                           ' Joins every grant to the definition with the same RolePermissionId;
                           ' zero mismatched names or companies means the rebuilt ids line up
                           ' between the two tables.
                           Assert.AreEqual(0, Db.Scalar("SELECT count(1) FROM tblRoles_RolePermissions g INNER JOIN tblRolePermissions d ON g.RolePermissionId = d.RolePermissionId WHERE g.PermissionName <> d.PermissionName OR g.CompanyId <> d.CompanyId"))
                           ' This is a lower bound rather than an exact count, so adding default
                           ' grants does not break the test.
                           Assert.Greater(CInt(Db.Scalar("SELECT count(1) FROM tblRoles_RolePermissions")), 600)
                           Return Nothing
                       End Function)
    End Sub

End Class
