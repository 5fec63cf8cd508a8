Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System
Imports System.Web
Partial Public Class RolesHelper

    ''' <summary>
    ''' Rebuilds the permission list and the default grants for the session's company. Each
    ''' permission is written as one definition row in tblRolePermissions. Its identity comes back
    ''' through ExecuteScalar, and the grant rows written into tblRoles_RolePermissions point at
    ''' that identity. Rules that hold for every block below: RoleId 1, 2, 3 and 4 always go with
    ''' RoleName 'Admin', 'Supervisor', 'Instructor' and 'FTO'. The PermissionName in each grant row
    ''' is typed again by hand and must match the name in the definition just above it. A role whose
    ''' flag is 1 in the definition gets a grant row, and a role whose flag is 0 gets none. The
    ''' student flag is 0 everywhere, so no grant row ever names a student role. Cost example: a
    ''' permission open to all four staff roles takes one definition insert and four grant inserts,
    ''' which is five round trips to the database.
    ''' </summary>
    Public Sub ResetPermissions()
        ' CompanyId is the class member, not a local, so it keeps the session company's value
        ' after the method returns. It is read once here, and every statement below splices this
        ' single value in as text. A change to the session during the run therefore does not move
        ' later rows to another company. Traced to the end, the method sends 2 deletes, 203
        ' definition inserts and 791 grant inserts, which is 996 statements. Of the grant rows,
        ' 700 carry IsOn '1' and 91 carry '0'.
        CompanyId = SessionCompany.CompanyID
        ' Only the rows whose CompanyId is the session's company are removed; rows of other
        ' companies stay. The identity is not restarted, so identities returned by the inserts
        ' below keep counting up from the last value used.
        ExecuteSQL("Delete from tblRolePermissions where CompanyId = " & CompanyId)
        ' The company's grants are emptied as well, so no old grant row is left pointing at a
        ' definition removed above. Rerunning the method clears the company's rows in both
        ' tables and writes the full set again, which also makes a rerun the way to recover a set
        ' that stopped partway.
        ExecuteSQL("Delete from tblRoles_RolePermissions where CompanyId = " & CompanyId)
        ' Shared column list and VALUES keyword for every definition row. The five flags after
        ' appliestowhatcode are in the order admin, supervisor, instructor, fto, student.
        ' appliestowhatcode holds the area text ('Tabs', 'Organization', 'Students', and so on),
        ' stored exactly as typed in each tuple. Each call appends one parenthesised tuple and
        ' then the SELECT, so the tuple's value order must follow this list. Names and
        ' descriptions are SQL string literals inside this text, so an apostrophe in them must be
        ' doubled or the statement breaks.
        Dim sqlqry1 As String = "Insert into tblRolePermissions (appliestowhatcode,admin,supervisor,instructor,fto,student,PermissionName,PermissionDescription,CompanyId,CreateUser,ModifyUser,CreateDate,ModifyDate) Values "
        ' Prefix for one grant row. It already holds the opening parenthesis and CompanyId, so
        ' each call supplies the values from RoleId onward in this column order: RoleId,
        ' RolePermissionId, RoleName, PermissionName, IsOn, ModifyUser, CreateUser, CreateDate,
        ' ModifyDate. ModifyUser comes before CreateUser here, the reverse of sqlqry1. Every call
        ' passes 'admin' for both, so the order does not change the stored data, but any other
        ' value must follow this order.
        Dim sqlqry2 As String = "insert into tblRoles_RolePermissions (CompanyId,RoleId,RolePermissionId,RoleName,PermissionName,IsOn, ModifyUser,CreateUser,CreateDate,ModifyDate) values (" & CompanyId & ","
        ' Holds the identity of the definition inserted most recently, and every grant call reads
        ' it. If a grant line ended up below a later ExecuteScalar, it would silently attach to
        ' the wrong permission. Keep each definition and its grant rows together, with the
        ' definition first.
        Dim rolepermissionId As Integer = 0
        ' The SELECT runs in the same batch as the insert, so SCOPE_IDENTITY() returns the
        ' identity made by this insert in this scope. Identities that a trigger creates in another
        ' table do not affect it. SCOPE_IDENTITY() returns a numeric value, and the CAST makes the
        ' returned scalar an int to match rolepermissionId. This first 'Tabs' definition sets only
        ' the admin flag, and only RoleId 1 gets a grant row.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Tabs',1,0,0,0,0,'AdministratorTab','Administrator Tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleId 1 pairs with 'Admin'. Every grant row sends IsOn as the quoted text '1' or '0'.
        ' Both tables record 'admin' as the creating and modifying user, and getdate(), the
        ' database server's clock, for both dates.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','AdministratorTab','1','admin','admin',getdate(),getdate())")

        ' Supervisor tab: only the supervisor flag is 1, so only RoleId 2 with 'Supervisor' gets a
        ' grant row.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Tabs',0,1,0,0,0,'SupervisorTab','Supervisor Tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleId 2 pairs with 'Supervisor'; this is the only grant row for SupervisorTab.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','SupervisorTab','1','admin','admin',getdate(),getdate())")

        ' Instructor tab: only the instructor flag is 1, so only RoleId 3 with 'Instructor' gets a
        ' grant row.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Tabs',0,0,1,0,0,'InstructorTab','Instructor Tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleId 3 pairs with 'Instructor'; this is the only grant row for InstructorTab.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','InstructorTab','1','admin','admin',getdate(),getdate())")

        ' All five flags are 0, so no grant row follows, and no role holds this permission after
        ' the reset. It exists only as a definition row in the 'Tabs' area.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Tabs',0,0,0,0,0,'DepartmentTab','DepartmentTab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")

        ' Definition only, with all flags 0 and no grant row, the same as DepartmentTab.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Tabs',0,0,0,0,0,'SectionTab','SectionTab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")

        ' Last definition in the 'Tabs' area; it also has all flags 0 and no grant row. No 'Tabs'
        ' definition sets the fto flag. The FTO tab permission, RoleFTOTab, is defined later under
        ' the 'FTO' area.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Tabs',0,0,0,0,0,'GroupTab','GroupTab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")

        ' Organization area. From here on, every definition sets the flags to 1,1,1,1,0 and is
        ' followed by four grant rows, RoleId 1 to 4 in that order, so the per-role default is
        ' carried only by IsOn. This area has 16 permissions, which means 16 definitions and 64
        ' grant rows. All grants are on except FTO's row for RoleStudentsAddOtherOrganization.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationTab','Show Organization Tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' First of the four-role grant groups. The RoleId and RoleName pairs here repeat unchanged
        ' in every group below.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationTab','1','admin','admin',getdate(),getdate())")
        ' Worked trace: with CompanyId 7 and an identity of 1234 returned above, this call sends
        ' values (7,  2,
        ' 1234,'Supervisor','RoleOrganizationTab','1','admin','admin',getdate(),getdate()). That
        ' is ten values for the ten columns named in sqlqry2. The doubled space after the opening
        ' comma means nothing to SQL.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationTab','1','admin','admin',getdate(),getdate())")
        ' RoleId 3 and the text 'Instructor' travel as two separate literals, and nothing in this
        ' method checks that they agree. Keeping them paired is left to whoever edits the line.
        ' The same rolepermissionId is read here, so all four rows of this group point at
        ' RoleOrganizationTab, the seventh definition of the run.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationTab','1','admin','admin',getdate(),getdate())")
        ' RoleId 4 pairs with 'FTO'.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationTab','1','admin','admin',getdate(),getdate())")

        ' Top-level add is on for all four roles, the same as adding a child organization further
        ' down.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationTopLevelAdd','Add a top level organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' These four grants read the identity assigned just above. The value from
        ' RoleOrganizationTab was overwritten as soon as this definition's ExecuteScalar returned.
        ' After this group the company has 8 definitions and 11 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationTopLevelAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationTopLevelAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationTopLevelAdd','1','admin','admin',getdate(),getdate())")
        ' Each group ends with RoleId 4, so FTO's row is the last one written for any permission
        ' in this area. The statements run one after another, so a run that stops inside a group
        ' leaves only the rows for the lower RoleIds of that permission.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationTopLevelAdd','1','admin','admin',getdate(),getdate())")

        ' This permission's name starts with RoleStudents, but appliestowhatcode places it in
        ' 'Organization'. Anything that groups permissions by area sees it under Organization.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleStudentsAddOtherOrganization','Alter student organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin's row for this permission is on, like every other Admin row the method writes. The
        ' group keeps the same RoleId pairing as its neighbours; only the IsOn of its final row
        ' differs.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddOtherOrganization','1','admin','admin',getdate(),getdate())")
        ' After this row the group has two on rows, and Instructor's row below makes three. FTO's
        ' row then closes the group with the first '0' this method sends.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddOtherOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddOtherOrganization','1','admin','admin',getdate(),getdate())")
        ' The definition's fto flag is 1, but IsOn here is '0'. The flag decides that a grant row
        ' is written, and IsOn decides whether it is granted by default. This is the only default
        ' denial in the Organization area, and it applies to the FTO role only.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddOtherOrganization','0','admin','admin',getdate(),getdate())")

        ' The View and Modify permissions for organization details are separate definitions, each
        ' with its own identity and its own four grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationDetailsView','View organization details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleOrganizationDetailsView is definition 10 of the run. After its group the company
        ' holds 19 grant rows, and only one of them is off, the FTO row of
        ' RoleStudentsAddOtherOrganization.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationDetailsView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationDetailsView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationDetailsView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationDetailsView','1','admin','admin',getdate(),getdate())")

        ' Definition 11. Modify gets a fresh identity of its own, and each grant row names exactly
        ' one RolePermissionId. A role's View grant therefore says nothing about its Modify grant.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationDetailsModify','Modify organization details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' If the SELECT above returned 1240, all four rows of this group carry RolePermissionId
        ' 1240 and PermissionName 'RoleOrganizationDetailsModify'. A join on the identity and a
        ' match on the name reach the same definition only while the two spellings agree.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationDetailsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationDetailsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationDetailsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationDetailsModify','1','admin','admin',getdate(),getdate())")

        ' The View and Modify permissions for organization administrators are two separate
        ' definitions. Each must keep the PermissionName typed in its own grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationManageAdministratorsView','View organization administrator details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Definition 12. The grants use the identity just returned and share nothing with the
        ' details permissions above. After this group the company has 27 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationManageAdministratorsView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationManageAdministratorsView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationManageAdministratorsView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationManageAdministratorsView','1','admin','admin',getdate(),getdate())")

        ' The grant rows below must repeat 'RoleOrganizationManageAdministratorsModify' exactly,
        ' because the name is stored in both tables.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationManageAdministratorsModify','View Organization administrator details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ManageAdministratorsModify is definition 13. With these four rows the company reaches 31
        ' grant rows, 30 of them on.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationManageAdministratorsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationManageAdministratorsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationManageAdministratorsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationManageAdministratorsModify','1','admin','admin',getdate(),getdate())")

        ' Adding an administrator, and assigning or removing a role from one, are three separate
        ' permissions, all on for the four staff roles by default.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationAdministratorAdd','Add an administrator to organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' AdministratorAdd is definition 14. The three administrator permissions are written as
        ' consecutive definitions in the order Add, AssignRole, RemoveRole, and each is followed
        ' at once by its own four grants.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationAdministratorAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationAdministratorAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationAdministratorAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationAdministratorAdd','1','admin','admin',getdate(),getdate())")

        ' Definition 15. Its name and description hold no apostrophe, so the literals go into
        ' sqlqry1's tuple unchanged.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationAdministratorAssignRole','Assign a role to an administrator'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for AssignRole. It is written before Supervisor, Instructor and FTO, so RoleId
        ' 1 always comes first within a group.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationAdministratorAssignRole','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationAdministratorAssignRole','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationAdministratorAssignRole','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationAdministratorAssignRole','1','admin','admin',getdate(),getdate())")

        ' RemoveRole, definition 16, keeps four rows apart from AssignRole's. Editing one
        ' permission's rows leaves the other's as the method wrote them.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationAdministratorRemoveRole','Remove a role from an administrator'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationAdministratorRemoveRole','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationAdministratorRemoveRole','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationAdministratorRemoveRole','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationAdministratorRemoveRole','1','admin','admin',getdate(),getdate())")

        ' Definition 17. Its group takes the company to 47 grant rows, and a full four-row group
        ' always adds exactly four.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationAddChild','Add a child organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationAddChild','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationAddChild','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationAddChild','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationAddChild','1','admin','admin',getdate(),getdate())")

        ' Start of the four certification permissions for organizations: View, Modify, Assign and
        ' Delete. All four are on for every role.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationCertifyOrganizationView','Certify an organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Certification View is definition 18. After its group there are 51 grant rows, still with
        ' a single off row in the whole company.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationCertifyOrganizationView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationCertifyOrganizationView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationCertifyOrganizationView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationCertifyOrganizationView','1','admin','admin',getdate(),getdate())")

        ' Definition 19. Modify for organization certification is inserted on its own, so its
        ' identity differs from View's even though both sit in the same area.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationCertifyOrganizationModify','Modify an organization certification'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationCertifyOrganizationModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationCertifyOrganizationModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationCertifyOrganizationModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationCertifyOrganizationModify','1','admin','admin',getdate(),getdate())")

        ' Definition 20. Each grant row below must spell
        ' 'RoleOrganizationCertifyOrganizationAssign' exactly as the definition does. The names
        ' are compared as whole text wherever they are matched, so one dropped letter would give a
        ' row with no matching definition name.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationCertifyOrganizationAssign','Assign a certification to organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationCertifyOrganizationAssign','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationCertifyOrganizationAssign','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationCertifyOrganizationAssign','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationCertifyOrganizationAssign','1','admin','admin',getdate(),getdate())")

        ' Last certification permission; the blank line after its grants is only spacing before
        ' RoleOrganizationRemove.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationCertifyOrganizationDelete','Delete a certification from organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Certification Delete is definition 21. Its group brings the total to 63 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationCertifyOrganizationDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationCertifyOrganizationDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationCertifyOrganizationDelete','1','admin','admin',getdate(),getdate())")
        ' FTO's row for certification Delete is on. The only Organization permission where FTO is
        ' off remains RoleStudentsAddOtherOrganization.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationCertifyOrganizationDelete','1','admin','admin',getdate(),getdate())")


        ' Last Organization definition. Deleting an organization is on by default for all four
        ' roles, including FTO.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Organization',1,1,1,1,0,'RoleOrganizationRemove','Delete an organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleOrganizationRemove is definition 22. With it the company has 22 definitions, 6 in
        ' Tabs and 16 in Organization, and 67 grant rows once this group is written.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleOrganizationRemove','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleOrganizationRemove','1','admin','admin',getdate(),getdate())")
        ' Instructor row for removing an organization, on like the rest. Only FTO's row remains
        ' after it, and then the Students area begins.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleOrganizationRemove','1','admin','admin',getdate(),getdate())")
        ' The Organization area ends here with 64 grant rows, 63 on and 1 off.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleOrganizationRemove','1','admin','admin',getdate(),getdate())")

        '---------Students---------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsTab','Show students tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Students area. It has 41 permissions, each with flags 1,1,1,1,0, which means 41
        ' definitions and 164 grant rows. Three permissions are Admin-only by default:
        ' RoleStudentsDelete, RoleStudentsAssignRole and RoleStudentsShowSSNo. Every other
        ' Students grant is on.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsTab','1','admin','admin',getdate(),getdate())")
        ' The Students tab is definition 23. Its four grants take the company from 67 to 71 grant
        ' rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsTab','1','admin','admin',getdate(),getdate())")
        ' Instructor keeps the Students tab on. All Students grants for Instructor are on except
        ' the three Admin-only permissions.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsTab','1','admin','admin',getdate(),getdate())")
        ' FTO keeps the Students tab on, unlike the FTO tab itself, which later is on only for
        ' Admin.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsTab','1','admin','admin',getdate(),getdate())")


        ' Add, Modify and Delete for students are separate permissions. Of the three, only Delete
        ' is restricted to Admin by default.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAdd','Add students'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleStudentsAdd is definition 24. With CompanyId 7 and identity 1300, this row sends (7,
        ' 1, 1300,'Admin','RoleStudentsAdd','1','admin','admin',getdate(),getdate()).
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAdd','1','admin','admin',getdate(),getdate())")

        ' RoleStudentsModify is definition 25, described plainly as 'Modify students'. All four of
        ' its grants are on, so after it the company has 79 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsModify','Modify students'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsModify','1','admin','admin',getdate(),getdate())")

        ' Definition 26. The off rows for this permission are inserted like any other. The company
        ' therefore ends up with one row per staff role for RoleStudentsDelete, whether the role
        ' holds it or not.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsDelete','Delete students'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin's row is the only '1' in this group. It is also the only row of the four whose
        ' IsOn differs from the rows below it.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsDelete','1','admin','admin',getdate(),getdate())")
        ' RoleStudentsDelete is one of three Students permissions held only by Admin by default.
        ' The other two are RoleStudentsAssignRole and RoleStudentsShowSSNo. The definition still
        ' sets all four staff flags, so all four grant rows exist.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsDelete','0','admin','admin',getdate(),getdate())")
        ' Instructor's row mirrors Supervisor's, present with '0'. Together with FTO's row below,
        ' this group adds three of the nine off rows in the Students area.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsDelete','0','admin','admin',getdate(),getdate())")
        ' FTO row for RoleStudentsDelete, off by default like Supervisor and Instructor.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsDelete','0','admin','admin',getdate(),getdate())")

        ' RoleStudentsAssignRole is definition 27. Its description is stored as typed, and the
        ' grants below use the name, not the description.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAssignRole','Assign a role students'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for assigning a role to students, the only on row of this group.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAssignRole','1','admin','admin',getdate(),getdate())")
        ' Admin only by default, like RoleStudentsDelete above. Supervisor, Instructor and FTO get
        ' rows with IsOn '0'.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAssignRole','0','admin','admin',getdate(),getdate())")
        ' Instructor off for AssignRole. Once the FTO row below is written, Students has 6 of its
        ' 9 off rows.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAssignRole','0','admin','admin',getdate(),getdate())")
        ' FTO row for RoleStudentsAssignRole, off by default.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAssignRole','0','admin','admin',getdate(),getdate())")

        ' The description text is stored as written, parentheses included; it is a plain literal
        ' with no apostrophe.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowPrimaryId','Show student Id primary (warehouse key)'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleStudentsShowPrimaryId is definition 28. After its group the company holds 91 grant
        ' rows. The parentheses in the description sit inside a quoted literal, so they do not
        ' close the VALUES tuple early.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowPrimaryId','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowPrimaryId','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowPrimaryId','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowPrimaryId','1','admin','admin',getdate(),getdate())")

        ' Definition 29. ShowStudentId and ShowPrimaryId are two distinct names, each with its own
        ' identity and its own four rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowStudentId','Show student Id'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowStudentId','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowStudentId','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowStudentId','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowStudentId','1','admin','admin',getdate(),getdate())")

        ' One of the per-field display permissions. Each field has its own definition and four
        ' grant rows, and changing one field's default does not touch the others.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowPID','Show PID'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ShowPID is definition 30. If the SELECT returned 1325, every row of this group carries
        ' 1325, whatever identities the field permissions around it received.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowPID','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowPID','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowPID','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowPID','1','admin','admin',getdate(),getdate())")

        ' ShowBadgeNo, definition 31. After its group there are 103 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowBadgeNo','Show badge number'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowBadgeNo','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowBadgeNo','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowBadgeNo','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowBadgeNo','1','admin','admin',getdate(),getdate())")

        ' ShowNotes is definition 32 and is on for all four roles. It is one of the field
        ' permissions that none of the Admin-only rows touch.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowNotes','Show notes'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowNotes','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowNotes','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowNotes','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowNotes','1','admin','admin',getdate(),getdate())")

        ' AddPicture, definition 33. After it the company has 111 grant rows and 33 definitions.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddPicture','Add picture'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddPicture','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddPicture','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddPicture','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddPicture','1','admin','admin',getdate(),getdate())")

        ' RoleStudentsModify and RoleStudentsModifyDetails are two distinct names, each with its
        ' own identity and grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsModifyDetails','Modify student details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ModifyDetails is definition 34. Admin's row here is on, as are the other three.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsModifyDetails','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsModifyDetails','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsModifyDetails','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsModifyDetails','1','admin','admin',getdate(),getdate())")

        ' Login and password changes are on for all four roles by default.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsModifyLoginPassword','Modify login or password'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ModifyLoginPassword is definition 35. After its group there are 119 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsModifyLoginPassword','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsModifyLoginPassword','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsModifyLoginPassword','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsModifyLoginPassword','1','admin','admin',getdate(),getdate())")

        ' RoleStudentsModifyOrganization is a separate permission from
        ' RoleStudentsAddOtherOrganization in the Organization area, with its own default: FTO is
        ' on here.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsModifyOrganization','Modify organization for student'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ModifyOrganization, definition 36. All four rows are on, while the Organization-area
        ' RoleStudentsAddOtherOrganization keeps FTO off.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsModifyOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsModifyOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsModifyOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsModifyOrganization','1','admin','admin',getdate(),getdate())")

        ' RoleStudentsShowSSNo is definition 37. The definition sets all four staff flags like
        ' every Students permission, so four grant rows follow even though three of them are off.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowSSNo','Show social security number'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin's row for the social security number field is on. It is the last Admin-only
        ' Students permission the method writes.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowSSNo','1','admin','admin',getdate(),getdate())")
        ' RoleStudentsShowSSNo is on only for Admin by default. The other student identity fields
        ' above and below it (ShowPrimaryId, ShowStudentId, ShowPID, ShowBadgeNo,
        ' ShowDriversLicense) are on for all four roles.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowSSNo','0','admin','admin',getdate(),getdate())")
        ' Instructor's row off. With FTO's row below, Students reaches its ninth and last off row,
        ' and the off total for the company becomes 10.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowSSNo','0','admin','admin',getdate(),getdate())")
        ' FTO row for RoleStudentsShowSSNo, off by default.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowSSNo','0','admin','admin',getdate(),getdate())")

        ' ShowDriversLicense, definition 38, returns to the all-on pattern. After its group there
        ' are 131 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowDriversLicense','Show drivers license'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowDriversLicense','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowDriversLicense','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowDriversLicense','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowDriversLicense','1','admin','admin',getdate(),getdate())")

        ' Skills, supporting resources, employment records and education records follow the same
        ' pattern: Show, then Add, then Remove, all on for every role.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowSkills','Show skills'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ShowSkills is definition 39. From here to the end of Students, every grant row sends
        ' IsOn '1'.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowSkills','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowSkills','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowSkills','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowSkills','1','admin','admin',getdate(),getdate())")

        ' AddSkill, definition 40. Its identity comes from its own insert and not from ShowSkills.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddSkill','Add skill to student'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddSkill','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddSkill','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddSkill','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddSkill','1','admin','admin',getdate(),getdate())")

        ' RemoveSkill, definition 41. After its group the company has 143 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsRemoveSkill','Remove skill from student'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsRemoveSkill','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsRemoveSkill','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsRemoveSkill','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsRemoveSkill','1','admin','admin',getdate(),getdate())")

        ' ShowSupportingResources, definition 42. It is the Show member of the second Show, Add,
        ' Remove trio.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowSupportingResources','Show supporting resources'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowSupportingResources','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowSupportingResources','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowSupportingResources','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowSupportingResources','1','admin','admin',getdate(),getdate())")

        ' AddSupportingResource, definition 43. The name is singular, so grant rows must use
        ' 'RoleStudentsAddSupportingResource' and not the plural form used by the Show permission.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddSupportingResource','Add a supporting resource'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddSupportingResource','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddSupportingResource','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddSupportingResource','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddSupportingResource','1','admin','admin',getdate(),getdate())")

        ' RemoveSupportingResource is definition 44. After its group there are 155 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsRemoveSupportingResource','Remove a supporting resource'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsRemoveSupportingResource','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsRemoveSupportingResource','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsRemoveSupportingResource','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsRemoveSupportingResource','1','admin','admin',getdate(),getdate())")

        ' ShowEmploymentRecord, definition 45, opens the employment trio.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowEmploymentRecord','Show employment record'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowEmploymentRecord','1','admin','admin',getdate(),getdate())")

        ' AddEmploymentRecord, definition 46. After it the company has 163 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddEmploymentRecord','Add employment record'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddEmploymentRecord','1','admin','admin',getdate(),getdate())")

        ' RemoveEmploymentRecord, definition 47. Its group brings the Students area to 25
        ' definitions so far.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsRemoveEmploymentRecord','Remove employment record'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsRemoveEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsRemoveEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsRemoveEmploymentRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsRemoveEmploymentRecord','1','admin','admin',getdate(),getdate())")

        ' ShowEducationHistory is definition 48. Its name says History, while the Add and Remove
        ' permissions after it say EducationRecord, so each grant row must repeat its own block's
        ' spelling.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowEducationHistory','Show education history'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowEducationHistory','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowEducationHistory','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowEducationHistory','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowEducationHistory','1','admin','admin',getdate(),getdate())")

        ' AddEducationRecord, definition 49. After its group there are 175 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddEducationRecord','Add an education record'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddEducationRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddEducationRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddEducationRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddEducationRecord','1','admin','admin',getdate(),getdate())")

        ' RemoveEducationRecord, definition 50, ends the fourth trio. After it the company has 179
        ' grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsRemoveEducationRecord','Remove education record'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsRemoveEducationRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsRemoveEducationRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsRemoveEducationRecord','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsRemoveEducationRecord','1','admin','admin',getdate(),getdate())")

        ' Equipment has Show and Modify permissions only, both on for all four roles.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowStudentEquipment','Show student equipment'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ShowStudentEquipment is definition 51. Admin's row is on, as in every Students group.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowStudentEquipment','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowStudentEquipment','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowStudentEquipment','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowStudentEquipment','1','admin','admin',getdate(),getdate())")

        ' ModifyStudentEquipment, definition 52. After its group there are 187 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsModifyStudentEquipment','Modify student equipment'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsModifyStudentEquipment','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsModifyStudentEquipment','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsModifyStudentEquipment','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsModifyStudentEquipment','1','admin','admin',getdate(),getdate())")

        ' The transcript permissions run in this order: Show, add external training, add general
        ' training, show details, modify details. All are on for every role.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowTranscripts','Show student transcripts'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ShowTranscripts is definition 53, on for every role. It is separate from
        ' RoleTranscriptsTab in the 'Other' area, which has its own definition and grants.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowTranscripts','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowTranscripts','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowTranscripts','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowTranscripts','1','admin','admin',getdate(),getdate())")

        ' AddExternalTraining, definition 54. After it the company holds 195 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddExternalTraining','Add external training'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddExternalTraining','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddExternalTraining','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddExternalTraining','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddExternalTraining','1','admin','admin',getdate(),getdate())")

        ' AddGeneralTraining, definition 55. External and general training are two separate names,
        ' so a role can hold one without the other after the defaults are edited.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsAddGeneralTraining','Add general training'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsAddGeneralTraining','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsAddGeneralTraining','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsAddGeneralTraining','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsAddGeneralTraining','1','admin','admin',getdate(),getdate())")

        ' TranscriptsDetailsShow is definition 56. The name puts Details after Transcripts, unlike
        ' ShowTranscripts above, and grant rows must copy it in that order.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsTranscriptsDetailsShow','Show transcript details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsTranscriptsDetailsShow','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsTranscriptsDetailsShow','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsTranscriptsDetailsShow','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsTranscriptsDetailsShow','1','admin','admin',getdate(),getdate())")

        ' TranscriptsDetailsModify, definition 57. After its group there are 207 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsTranscriptsDetailsModify','Modify transcript details'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsTranscriptsDetailsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsTranscriptsDetailsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsTranscriptsDetailsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsTranscriptsDetailsModify','1','admin','admin',getdate(),getdate())")

        ' Showing certificates and configuring certificate options are Students permissions. They
        ' are separate from the 'Certificate' area defined further down.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsShowCertificates','Show certificates'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' ShowCertificates is definition 58. Its area is 'Students', so it is counted with
        ' Students even though the 'Certificate' area later defines RoleCertificateTab.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsShowCertificates','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsShowCertificates','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsShowCertificates','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsShowCertificates','1','admin','admin',getdate(),getdate())")

        ' ConfigureCertificateOptions, definition 59. After its group the company has 215 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsConfigureCertificateOptions','Configure certificate options'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsConfigureCertificateOptions','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsConfigureCertificateOptions','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsConfigureCertificateOptions','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsConfigureCertificateOptions','1','admin','admin',getdate(),getdate())")

        ' The last four Students permissions cover viewing and modifying the overall status and
        ' the termination date; all four are on for every role.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsOverallStatusView','Show the overall student status when modifying the student organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' OverallStatusView, definition 60. The long description is one literal with no
        ' apostrophe, so it needs no doubling.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsOverallStatusView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsOverallStatusView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsOverallStatusView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsOverallStatusView','1','admin','admin',getdate(),getdate())")

        ' OverallStatusModify is definition 61. After its group there are 223 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsOverallStatusModify','Modify the overall student status when modifying the student organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsOverallStatusModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsOverallStatusModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsOverallStatusModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsOverallStatusModify','1','admin','admin',getdate(),getdate())")

        ' TerminationDateView, definition 62. The View and Modify pair for the termination date
        ' follows the same layout as the overall-status pair above.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsTerminationDateView','Show the overall termination date when modifying the student organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsTerminationDateView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsTerminationDateView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsTerminationDateView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsTerminationDateView','1','admin','admin',getdate(),getdate())")

        ' TerminationDateModify is definition 63, the last in Students. When its group ends the
        ' company has 63 definitions and 231 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Students',1,1,1,1,0,'RoleStudentsTerminationDateModify','Modify the overall termination date when modifying the student organization'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleStudentsTerminationDateModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleStudentsTerminationDateModify','1','admin','admin',getdate(),getdate())")
        ' Instructor's row for the termination date is on. Only FTO's row is left before the
        ' Content area.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleStudentsTerminationDateModify','1','admin','admin',getdate(),getdate())")
        ' The Students area ends here: 164 grant rows, 9 of them off (three permissions times
        ' three roles).
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleStudentsTerminationDateModify','1','admin','admin',getdate(),getdate())")

        '---------Content---------

        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentTab','Show Content tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Content area. It has 51 permissions, all with flags 1,1,1,1,0 and every grant on: 12 for
        ' courses, 11 for policies, 11 for surveys, 7 for curricula and 10 for collections. That
        ' makes 51 definitions and 204 grant rows, none off.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for the Content tab. RoleContentTab is definition 64, and its group
        ' takes the company to 235 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentTab','1','admin','admin',getdate(),getdate())")

        ' Each content type starts with its own Section permission, which is separate from
        ' RoleContentTab above.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesSection','Show courses section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleContentCoursesSection is definition 65. If the SELECT above returned 1410, all four
        ' rows here carry 1410, not the RoleContentTab identity.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesSection','1','admin','admin',getdate(),getdate())")

        ' Course permissions: Add, Delete, Modify and Upload, then roles, revision and category
        ' management, all on.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesAdd','Add a course'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleContentCoursesAdd, definition 66. After its group there are 243 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesAdd','1','admin','admin',getdate(),getdate())")

        ' CoursesDelete, definition 67. In Content, Delete is on for every role, unlike
        ' RoleStudentsDelete, which is Admin-only.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesDelete','Delete a course'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesDelete','1','admin','admin',getdate(),getdate())")

        ' CoursesModify is definition 68. After its group the company has 251 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesModify','Modify a course'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesModify','1','admin','admin',getdate(),getdate())")

        ' CoursesUpload, definition 69. Upload is a separate name from Add, with its own identity.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesUpload','Upload a course'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesUpload','1','admin','admin',getdate(),getdate())")

        ' Viewing and managing course roles are two permissions, both on for all four roles.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesRolesView','View course roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' CoursesRolesView is definition 70. After its group there are 259 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesRolesView','1','admin','admin',getdate(),getdate())")

        ' CoursesRolesManage, definition 71. View and Manage rows are independent, so the defaults
        ' can differ per role.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesRolesManage','Manage course roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesRolesManage','1','admin','admin',getdate(),getdate())")

        ' CoursesRevisionManage is definition 72. After its group there are 267 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesRevisionManage','Manage course revision'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesRevisionManage','1','admin','admin',getdate(),getdate())")

        ' Category Add, Modify and Delete for courses; the same trio repeats for policies and
        ' surveys, and for collections as CollectionsCategory.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesCategoryAdd','Add course category'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' CoursesCategoryAdd, definition 73. If the SELECT returned 1500, this group's four rows
        ' all carry 1500.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesCategoryAdd','1','admin','admin',getdate(),getdate())")

        ' CoursesCategoryModify, definition 74. After its group there are 275 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesCategoryModify','Modify course category'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesCategoryModify','1','admin','admin',getdate(),getdate())")

        ' CoursesCategoryDelete is definition 75, the last course permission. After its group the
        ' company has 279 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCoursesCategoryDelete','Delete course category'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCoursesCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCoursesCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCoursesCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCoursesCategoryDelete','1','admin','admin',getdate(),getdate())")


        ' RoleContentPoliciesSection is definition 76. Its grants start at row 280 of the
        ' company's grant set.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesSection','Show policies section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Policies, like courses, come as Section, Add, Delete, Modify, Upload, RolesView,
        ' RolesManage, RevisionManage and the three Category permissions: 11 definitions.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesSection','1','admin','admin',getdate(),getdate())")

        ' PoliciesAdd, definition 77. The description 'Add policy' is singular, while the name
        ' uses Policies, and grant rows copy the name.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesAdd','Add policy'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesAdd','1','admin','admin',getdate(),getdate())")

        ' PoliciesDelete is definition 78. After its group there are 291 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesDelete','Delete policy'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesDelete','1','admin','admin',getdate(),getdate())")

        ' PoliciesModify, definition 79. Its four rows are all on, matching the course
        ' counterpart.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesModify','Modify policy'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesModify','1','admin','admin',getdate(),getdate())")

        ' PoliciesUpload, definition 80. After its group there are 299 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesUpload','Upload policy'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesUpload','1','admin','admin',getdate(),getdate())")

        ' PoliciesRolesView is definition 81. Its rows point at this definition's identity, not at
        ' CoursesRolesView's.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesRolesView','View policy roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesRolesView','1','admin','admin',getdate(),getdate())")

        ' PoliciesRolesManage, definition 82. After its group the company has 307 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesRolesManage','Manage policy roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesRolesManage','1','admin','admin',getdate(),getdate())")

        ' PoliciesRevisionManage is definition 83. After its group there are 311 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesRevisionManage','Manage policy revisions'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesRevisionManage','1','admin','admin',getdate(),getdate())")

        ' PoliciesCategoryAdd, definition 84. The plural 'categories' in the description does not
        ' affect the name the grants use.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesCategoryAdd','Add policy categories'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesCategoryAdd','1','admin','admin',getdate(),getdate())")

        ' PoliciesCategoryModify, definition 85. After its group there are 319 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesCategoryModify','Modify policy categories'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesCategoryModify','1','admin','admin',getdate(),getdate())")

        ' PoliciesCategoryDelete is definition 86, the last policy permission. After its group the
        ' company has 323 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentPoliciesCategoryDelete','Delete policy categories'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentPoliciesCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentPoliciesCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentPoliciesCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentPoliciesCategoryDelete','1','admin','admin',getdate(),getdate())")


        ' RoleContentSurveysSection is definition 87. Like the course and policy sections, it is
        ' separate from RoleContentTab.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysSection','Show survey section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Surveys follow the same 11-permission layout as policies.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysSection','1','admin','admin',getdate(),getdate())")

        ' SurveysAdd, definition 88. After its group there are 331 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysAdd','Add survey'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysAdd','1','admin','admin',getdate(),getdate())")

        ' SurveysDelete is definition 89, on for all four roles.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysDelete','Delete survey'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysDelete','1','admin','admin',getdate(),getdate())")

        ' SurveysModify, definition 90. After its group there are 339 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysModify','Modify survey'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysModify','1','admin','admin',getdate(),getdate())")

        ' SurveysUpload is definition 91. Its grants read the identity returned by this insert.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysUpload','Upload survey'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysUpload','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysUpload','1','admin','admin',getdate(),getdate())")

        ' SurveysRolesView, definition 92. After its group there are 347 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysRolesView','View survey roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysRolesView','1','admin','admin',getdate(),getdate())")

        ' SurveysRolesManage, definition 93. With CompanyId 7 and identity 1555, the Admin row
        ' below sends (7,  1, 1555,'Admin','RoleContentSurveysRolesManage','1',…).
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysRolesManage','Manage survey roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysRolesManage','1','admin','admin',getdate(),getdate())")

        ' SurveysRevisionManage is definition 94. After its group there are 355 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysRevisionManage','Manage survey revisions'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysRevisionManage','1','admin','admin',getdate(),getdate())")

        ' SurveysCategoryAdd, definition 95. It is the third Category trio in Content after
        ' courses and policies.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysCategoryAdd','Add survey category'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysCategoryAdd','1','admin','admin',getdate(),getdate())")

        ' SurveysCategoryModify, definition 96. After its group there are 363 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysCategoryModify','Modify survey category'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysCategoryModify','1','admin','admin',getdate(),getdate())")

        ' SurveysCategoryDelete is definition 97, the last survey permission. After its group the
        ' company has 367 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentSurveysCategoryDelete','Delete survey category'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentSurveysCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentSurveysCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentSurveysCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentSurveysCategoryDelete','1','admin','admin',getdate(),getdate())")


        ' RoleContentCurriculaSection is definition 98. Curricula has no Upload and no Category
        ' permissions, which is why it totals 7 rather than 11.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaSection','Show Curricula section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Curricula has 7 permissions: Section, Add, Delete, Modify, RolesView, RolesManage and
        ' RevisionManage.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaSection','1','admin','admin',getdate(),getdate())")

        ' CurriculaAdd, definition 99. After its group there are 375 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaAdd','Add curricula'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaAdd','1','admin','admin',getdate(),getdate())")

        ' CurriculaDelete is definition 100. After its group there are 379 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaDelete','Delete curricula'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaDelete','1','admin','admin',getdate(),getdate())")

        ' CurriculaModify, definition 101. All four rows are on.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaModify','Modify curricula'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaModify','1','admin','admin',getdate(),getdate())")

        ' CurriculaRolesView is definition 102. After its group there are 387 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaRolesView','View curricula roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaRolesView','1','admin','admin',getdate(),getdate())")

        ' CurriculaRolesManage, definition 103. It is separate from RoleEnrollCurriculumAdmin in
        ' Enroll, whose description also speaks of curriculum roles.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaRolesManage','Manage curricula roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaRolesManage','1','admin','admin',getdate(),getdate())")

        ' CurriculaRevisionManage is definition 104, the last curricula permission. After its
        ' group the company has 395 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCurriculaRevisionManage','Manage curricula revisions'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCurriculaRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCurriculaRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCurriculaRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCurriculaRevisionManage','1','admin','admin',getdate(),getdate())")

        ' Collections / Resources: Section, Add, Delete, Modify, the two role permissions,
        ' RevisionManage and three Category permissions, 10 in all. Per their descriptions, the
        ' Category ones act on collections, the groupings of resources.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsSection','Show Collections / Resources section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleContentCollectionsSection is definition 105. Its description has a slash, which
        ' needs no escaping inside a SQL literal.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsSection','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsSection','1','admin','admin',getdate(),getdate())")

        ' CollectionsAdd, definition 106. The description speaks of Resources, while the name says
        ' Collections; grant rows always use the name.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsAdd','Add Resources'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsAdd','1','admin','admin',getdate(),getdate())")

        ' CollectionsDelete is definition 107. After its group there are 407 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsDelete','Delete Resources'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsDelete','1','admin','admin',getdate(),getdate())")

        ' CollectionsModify, definition 108. After its group there are 411 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsModify','Modify Resources'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsModify','1','admin','admin',getdate(),getdate())")

        ' CollectionsRolesView is definition 109. Its rows point at this identity only.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsRolesView','View Resource roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsRolesView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsRolesView','1','admin','admin',getdate(),getdate())")

        ' CollectionsRolesManage, definition 110. After its group there are 419 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsRolesManage','Manage Resource roles'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsRolesManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsRolesManage','1','admin','admin',getdate(),getdate())")

        ' CollectionsRevisionManage is definition 111. After its group there are 423 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsRevisionManage','Manage Resource revisions'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsRevisionManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsRevisionManage','1','admin','admin',getdate(),getdate())")

        ' CollectionsCategoryAdd, definition 112. The parentheses in the description are inside
        ' the quoted literal, so the tuple keeps its 13 values.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsCategoryAdd','Add Collections (groupings for resources)'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsCategoryAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsCategoryAdd','1','admin','admin',getdate(),getdate())")

        ' CollectionsCategoryModify is definition 113. After its group there are 431 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsCategoryModify','Modify Collections'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsCategoryModify','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsCategoryModify','1','admin','admin',getdate(),getdate())")

        ' CollectionsCategoryDelete, definition 114, is the last Content permission. After its
        ' group the company has 114 definitions and 435 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Content',1,1,1,1,0,'RoleContentCollectionsCategoryDelete','Delete Collections'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleContentCollectionsCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleContentCollectionsCategoryDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleContentCollectionsCategoryDelete','1','admin','admin',getdate(),getdate())")
        ' The Content area ends here: 204 grant rows, all with IsOn '1'.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleContentCollectionsCategoryDelete','1','admin','admin',getdate(),getdate())")

        '---------Live---------

        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveTab','Show Live tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Live area: 8 permissions, 32 grant rows, all on.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for the Live tab. RoleLiveTab is definition 115, and its group takes
        ' the company to 439 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveTab','1','admin','admin',getdate(),getdate())")

        ' RoleLiveScheduleClass, definition 116. Scheduling, editing, cancelling and rostering are
        ' four separate names with four separate identities.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveScheduleClass','Schedule a live class'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveScheduleClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveScheduleClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveScheduleClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveScheduleClass','1','admin','admin',getdate(),getdate())")

        ' RoleLiveEditClass is definition 117. After its group there are 447 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveEditClass','Change a live class'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveEditClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveEditClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveEditClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveEditClass','1','admin','admin',getdate(),getdate())")

        ' RoleLiveCancelClass, definition 118. The single name covers the cancel-or-delete action
        ' named in its description.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveCancelClass','Cancel/Delete a live class'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveCancelClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveCancelClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveCancelClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveCancelClass','1','admin','admin',getdate(),getdate())")

        ' RoleLiveRosterClass is definition 119. After its group there are 455 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveRosterClass','Roster live classes'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveRosterClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveRosterClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveRosterClass','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveRosterClass','1','admin','admin',getdate(),getdate())")

        ' On by default for every role. The description says it lets a user view classes where
        ' they are not the instructor.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveLimitInstructorView','On the calendar view, allow to view classes where I am not the instructor (see all)'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleLiveLimitInstructorView is definition 120. Admin's row is on like the others, so no
        ' role is limited by default.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveLimitInstructorView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveLimitInstructorView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveLimitInstructorView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveLimitInstructorView','1','admin','admin',getdate(),getdate())")

        ' The matching permission for rostering classes where the user is not the instructor, also
        ' on for all four roles.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveLimitInstructorManage','On the calendar view, allow to roster classes where I am not the instructor (roster all)'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleLiveLimitInstructorManage, definition 121. After its group there are 463 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveLimitInstructorManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveLimitInstructorManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveLimitInstructorManage','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveLimitInstructorManage','1','admin','admin',getdate(),getdate())")

        ' Last Live permission; every role gets IsOn '1'.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Live',1,1,1,1,0,'RoleLiveOnlyShowForInstructorOrganization','Show this instructor, in the selection, for ALL Organizations'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleLiveOnlyShowForInstructorOrganization is definition 122. The commas in its
        ' description sit inside a quoted literal, so SQL does not read them as extra tuple
        ' values. After its group the Live area is done at 467 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleLiveOnlyShowForInstructorOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleLiveOnlyShowForInstructorOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleLiveOnlyShowForInstructorOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleLiveOnlyShowForInstructorOrganization','1','admin','admin',getdate(),getdate())")


        '---------approve---------

        rolepermissionId = ExecuteScalar(sqlqry1 & "('Approve',1,1,1,1,0,'RoleApproveTab','Show Approve tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Approve area: a single permission, the tab itself, on for all four roles.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleApproveTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for the Approve tab. RoleApproveTab is definition 123, and after its
        ' group the company has 471 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleApproveTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleApproveTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleApproveTab','1','admin','admin',getdate(),getdate())")

        '---------Enroll---------

        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollTab','Show Enroll tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Enroll area: 25 permissions, 100 grant rows, all on. The tab comes first, then one
        ' enroll permission each for online content, live classes, curricula and plans. Detailed
        ' status, add, upload and remove permissions for each follow.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for the Enroll tab. RoleEnrollTab is definition 124, and its group
        ' brings the total to 475 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollTab','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollOnline is definition 125, the first of the four enroll permissions by kind.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnline','Enroll students in online content'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnline','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnline','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnline','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnline','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollLive, definition 126. After its group there are 483 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLive','Enroll students in live classes'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLive','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLive','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLive','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLive','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollCurriculum is definition 127. The name is singular, unlike the Curricula names
        ' in Content.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollCurriculum','Enroll students in curricula'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollCurriculum','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollCurriculum','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollCurriculum','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollCurriculum','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollPlans, definition 128. After its group there are 491 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollPlans','Enroll students in a development plan'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollPlans','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollPlans','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollPlans','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollPlans','1','admin','admin',getdate(),getdate())")

        ' The enrollment-status permissions are split by status. Manual, Open or Open Limited, and
        ' By Request each have their own definition for online courses, and again for live
        ' classes.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnlineAdmin','Allow to set status for Online courses to Manual Enrollment'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleEnrollOnlineAdmin is definition 129. Its description concerns Manual Enrollment, and
        ' the grants refer to it by the name RoleEnrollOnlineAdmin.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnlineAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnlineAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnlineAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnlineAdmin','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollOnlineOpen, definition 130. One permission covers both Open and Open Limited,
        ' so granting it grants both.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnlineOpen','Allow to set status for Online courses to Open or Open Limited Enrollment'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnlineOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnlineOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnlineOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnlineOpen','1','admin','admin',getdate(),getdate())")


        ' RoleEnrollOnlineRequest is definition 131. After its group there are 503 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnlineRequest','Allow to set status for Online courses to Enrollment By Request'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnlineRequest','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnlineRequest','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnlineRequest','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnlineRequest','1','admin','admin',getdate(),getdate())")

        ' Manually adding, uploading a student file and removing students are three separate
        ' online-content permissions.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnlineAddStudent','Allow to manually enroll students in online content'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleEnrollOnlineAddStudent is definition 132. With CompanyId 7 and identity 1680, this
        ' Admin row sends (7,  1, 1680,'Admin','RoleEnrollOnlineAddStudent','1',…).
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnlineAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnlineAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnlineAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnlineAddStudent','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollOnlineUploadStudentFile, definition 133. After its group there are 511 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnlineUploadStudentFile','Allow to upload a student file to enroll students in online content'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnlineUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnlineUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnlineUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnlineUploadStudentFile','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollOnlineRemoveStudent is definition 134. The parentheses in 'student(s)' are
        ' part of the literal and do not close the tuple.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollOnlineRemoveStudent','Allow to remove / unenroll student(s) from online content'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollOnlineRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollOnlineRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollOnlineRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollOnlineRemoveStudent','1','admin','admin',getdate(),getdate())")

        ' Live-class counterparts of the online status permissions above, in the same order:
        ' Manual, Open, By Request.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLiveAdmin','Allow to set enrollment status for live classes to Manual'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleEnrollLiveAdmin is definition 135, the live-class Manual status permission. After
        ' its group there are 519 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLiveAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLiveAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLiveAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLiveAdmin','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollLiveOpen, definition 136. Like its online counterpart, one name covers Open
        ' and Open Limited.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLiveOpen','Allow to set enrollment status for live classes to Open or Open Limited'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLiveOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLiveOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLiveOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLiveOpen','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollLiveRequest is definition 137. After its group there are 527 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLiveRequest','Allow to set enrollment status for live classes to By Request'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLiveRequest','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLiveRequest','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLiveRequest','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLiveRequest','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollLiveAddStudent, definition 138. It is separate from RoleEnrollLive above,
        ' which has its own identity and rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLiveAddStudent','Allow to Enroll students in live classes'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLiveAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLiveAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLiveAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLiveAddStudent','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollLiveUploadStudentFile is definition 139. After its group there are 535 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLiveUploadStudentFile','Allow to upload student file which will enroll students'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLiveUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLiveUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLiveUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLiveUploadStudentFile','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollLiveRemoveStudent, definition 140. After its group there are 539 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollLiveRemoveStudent','Remove / Unenroll students from live classes'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollLiveRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollLiveRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollLiveRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollLiveRemoveStudent','1','admin','admin',getdate(),getdate())")

        ' Curriculum permissions: access-role management, Open enrollment, add, upload and remove.
        ' There is no Manual or Request status permission here.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollCurriculumAdmin','Manage which roles have access to a curriculum'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleEnrollCurriculumAdmin is definition 141. Despite the Admin suffix, its rows give all
        ' four roles IsOn '1'.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollCurriculumAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollCurriculumAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollCurriculumAdmin','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollCurriculumAdmin','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollCurriculumOpen, definition 142. After its group there are 547 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollCurriculumOpen','Allow to set a curriculum to Open Enrollment'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollCurriculumOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollCurriculumOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollCurriculumOpen','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollCurriculumOpen','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollCurriculumAddStudent is definition 143. After its group there are 551 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollCurriculumAddStudent','Allow to enroll student(s) in a curriculum'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollCurriculumAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollCurriculumAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollCurriculumAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollCurriculumAddStudent','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollCurriculumUploadStudentFile, definition 144. Its rows repeat the full name,
        ' which differs from the online and live upload names only in the middle word.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollCurriculumUploadStudentFile','Allow to upload student file which will enroll those students'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollCurriculumUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollCurriculumUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollCurriculumUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollCurriculumUploadStudentFile','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollCurriculumRemoveStudent is definition 145. After its group there are 559 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollCurriculumRemoveStudent','Remove / unenroll  student(s) from a curriculum'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollCurriculumRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollCurriculumRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollCurriculumRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollCurriculumRemoveStudent','1','admin','admin',getdate(),getdate())")


        ' Development plan permissions: add, upload and remove, all on.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollPlansAddStudent','Add student(s) to a Development Plan'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleEnrollPlansAddStudent, definition 146. After its group there are 563 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollPlansAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollPlansAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollPlansAddStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollPlansAddStudent','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollPlansUploadStudentFile is definition 147. Its description literal is stored
        ' exactly as typed, and the grants depend only on the name.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollPlansUploadStudentFile','Uload student file to enroll students in a Development Plan'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollPlansUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollPlansUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollPlansUploadStudentFile','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollPlansUploadStudentFile','1','admin','admin',getdate(),getdate())")

        ' RoleEnrollPlansRemoveStudent, definition 148, is the last Enroll permission. After its
        ' group the company has 148 definitions and 571 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Enroll',1,1,1,1,0,'RoleEnrollPlansRemoveStudent','Remove / Unenroll student(s) from Development Plan'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEnrollPlansRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEnrollPlansRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEnrollPlansRemoveStudent','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEnrollPlansRemoveStudent','1','admin','admin',getdate(),getdate())")

        '---------Reports---------

        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsTab','Show Report tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Reports area: 14 permissions, 56 grant rows. The tab, then Graphs, Statistics and
        ' Reports tab views, then the report sub-tabs, with SQL and run-query last. Only
        ' RoleReportsRunQueryTabView is off, for roles 2 to 4.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for the Reports tab. RoleReportsTab is definition 149, and its group
        ' takes the company to 575 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsTab','1','admin','admin',getdate(),getdate())")


        ' RoleReportsGraphsTabView is definition 150. After its group there are 579 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsGraphsTabView','Show Graph tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsGraphsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsGraphsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsGraphsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsGraphsTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsStatisticsTabView, definition 151. Each tab view is its own name, so hiding
        ' one leaves the others' rows untouched.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsStatisticsTabView','Show Statistics tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsStatisticsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsStatisticsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsStatisticsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsStatisticsTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsReportsTabView is definition 152. It is separate from RoleReportsTab, with
        ' its own identity.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsReportsTabView','Show Reports tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsReportsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsReportsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsReportsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsReportsTabView','1','admin','admin',getdate(),getdate())")

        ' Each report sub-tab has its own permission: Custom, Organizations, Students, Activity,
        ' Content, Live Classes, Certificates, Misc and SQL. All are on for every role.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsCustomTabView','Show Custom reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsCustomTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsCustomTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsCustomTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsCustomTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsOrganizationsTabView is definition 154. After its group there are 595 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsOrganizationsTabView','Show Organization reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsOrganizationsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsOrganizationsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsOrganizationsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsOrganizationsTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsStudentsTabView, definition 155. After its group there are 599 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsStudentsTabView','Show Student reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsStudentsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsStudentsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsStudentsTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsStudentsTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsActivityTabView is definition 156. All four rows are on.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsActivityTabView','Show Activity reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsActivityTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsActivityTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsActivityTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsActivityTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsContentTabView, definition 157. After its group there are 607 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsContentTabView','Show Content reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsContentTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsContentTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsContentTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsContentTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsLiveClassesTabView is definition 158. After its group there are 611 grant
        ' rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsLiveClassesTabView','Show Live Classes reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsLiveClassesTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsLiveClassesTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsLiveClassesTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsLiveClassesTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsCertificatesTabView, definition 159. It is unrelated to the 'Certificate'
        ' area's own tab permission.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsCertificatesTabView','Show Certificates reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsCertificatesTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsCertificatesTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsCertificatesTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsCertificatesTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsMiscTabView is definition 160. After its group there are 619 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsMiscTabView','Show Miscellaneous reports sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsMiscTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsMiscTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsMiscTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsMiscTabView','1','admin','admin',getdate(),getdate())")


        ' Showing the SQL Reports sub-tab is on for all four roles. Running custom queries is the
        ' separate permission below, and it is on only for Admin.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsSQLTabView','Show SQL Reports report sub-tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleReportsSQLTabView is definition 161. After its group there are 623 grant rows, 10 of
        ' them off so far.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsSQLTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsSQLTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsSQLTabView','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsSQLTabView','1','admin','admin',getdate(),getdate())")

        ' RoleReportsRunQueryTabView is definition 162, the last Reports permission. Its grant
        ' group below is the one that breaks the all-on run of the area.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Reports',1,1,1,1,0,'RoleReportsRunQueryTabView','Allow to run custom report queries'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin's row for running custom queries is on.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReportsRunQueryTabView','1','admin','admin',getdate(),getdate())")
        ' RoleReportsRunQueryTabView is the only Reports permission that is off for roles 2 to 4.
        ' Every other Reports permission is on for all four roles.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReportsRunQueryTabView','0','admin','admin',getdate(),getdate())")
        ' Instructor off for running custom queries. With FTO's row below, Reports ends at 627
        ' grant rows and the company has 13 off rows.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReportsRunQueryTabView','0','admin','admin',getdate(),getdate())")
        ' FTO row for running custom report queries, off by default.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReportsRunQueryTabView','0','admin','admin',getdate(),getdate())")

        '---------Certificates----------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateTab','Certificate'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' The area text stored is 'Certificate', singular. Anything that filters by
        ' appliestowhatcode must use this exact value. There are 7 permissions and 28 grant rows,
        ' all on.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for RoleCertificateTab. This definition is number 163, and its group
        ' takes the company to 631 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateTab','1','admin','admin',getdate(),getdate())")

        ' RoleCertificateAdd is definition 164. After its group there are 635 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateAdd','Certificate add'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateAdd','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateAdd','1','admin','admin',getdate(),getdate())")

        ' RoleCertificateDelete, definition 165. Single delete is separate from
        ' RoleCertificateBulkDelete below.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateDelete','Certificate delete'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateDelete','1','admin','admin',getdate(),getdate())")

        ' RoleCertificateAssigned is definition 166. Its name ends in Assigned, and grant rows
        ' must copy that ending.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateAssigned','Assign certificate'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateAssigned','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateAssigned','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateAssigned','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateAssigned','1','admin','admin',getdate(),getdate())")

        ' Single issue and bulk issue are separate permissions, and so are single delete and bulk
        ' delete.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateIssue','Issue certificate'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' RoleCertificateIssue is definition 167. After its group there are 647 grant rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateIssue','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateIssue','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateIssue','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateIssue','1','admin','admin',getdate(),getdate())")


        ' RoleCertificateBulkDelete, definition 168. After its group there are 651 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateBulkDelete','Bulk delete certificate'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateBulkDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateBulkDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateBulkDelete','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateBulkDelete','1','admin','admin',getdate(),getdate())")

        ' RoleCertificateBulkIssue is definition 169, the last in the 'Certificate' area.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Certificate',1,1,1,1,0,'RoleCertificateBulkIssue','Bulk issue certificate'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCertificateBulkIssue','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCertificateBulkIssue','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCertificateBulkIssue','1','admin','admin',getdate(),getdate())")
        ' FTO's row for bulk issue, on. The 'Certificate' area ends here with 655 grant rows for
        ' the company.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCertificateBulkIssue','1','admin','admin',getdate(),getdate())")


        '---------FTO----------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('FTO',1,1,1,1,0,'RoleFTOTab','Show FTO tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' 'FTO' area: a single permission. Only Admin has the FTO tab on by default, and the FTO
        ' role's own row is off.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleFTOTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor off for the FTO tab. RoleFTOTab is definition 170 and brings the company to
        ' 659 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleFTOTab','0','admin','admin',getdate(),getdate())")
        ' Instructor off for the FTO tab as well. With FTO's own row below, this group adds three
        ' off rows, for 16 in the company.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleFTOTab','0','admin','admin',getdate(),getdate())")
        ' RoleId 4 'FTO' with IsOn '0' on its own tab.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleFTOTab','0','admin','admin',getdate(),getdate())")

        '---------Analysis----------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Analysis',1,1,1,1,0,'RoleAnalysisTab','Show Analysis Tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Analysis area: a single permission, on for all four roles.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleAnalysisTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for the Analysis tab. RoleAnalysisTab is definition 171, and its group
        ' reaches 663 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleAnalysisTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleAnalysisTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleAnalysisTab','1','admin','admin',getdate(),getdate())")

        '---------Setup----------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupTab','Show Setup Tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Setup area: 19 permissions, 76 grant rows. Every Setup permission, the tab included, is
        ' on only for Admin, and roles 2 to 4 get rows with IsOn '0'.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor off for the Setup tab. RoleSetupTab is definition 172, and its group takes
        ' the company to 667 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupTab','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupTab','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupTab','0','admin','admin',getdate(),getdate())")

        ' Each Setup section has its own permission. Turning one on for a role does not turn on
        ' the Setup tab, which is a separate definition above.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupManagement','Show Management section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleSetupManagement, definition 173. Each Setup group from here sends one
        ' '1' and three '0' values.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupManagement','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupManagement','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupManagement','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupManagement','0','admin','admin',getdate(),getdate())")

        ' RoleSetupCommunication is definition 174. After its group there are 675 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupCommunication','Show Communication section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupCommunication','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupCommunication','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupCommunication','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupCommunication','0','admin','admin',getdate(),getdate())")

        ' RoleSetupCertificates, definition 175. It is a Setup section permission, separate from
        ' both RoleCertificateTab and RoleReportsCertificatesTabView.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupCertificates','Show Certificates section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupCertificates','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupCertificates','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupCertificates','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupCertificates','0','admin','admin',getdate(),getdate())")

        ' RoleSetupRoles is definition 176. The space before the comma after the description
        ' literal is ignored by SQL, so the tuple still holds 13 values.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupRoles','Show Roles section' ," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupRoles','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupRoles','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupRoles','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupRoles','0','admin','admin',getdate(),getdate())")

        ' RoleSetupThemes, definition 177. After its group there are 687 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupThemes','Show Themes section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupThemes','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupThemes','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupThemes','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupThemes','0','admin','admin',getdate(),getdate())")

        ' RoleSetupFTO is Admin-only, separate from RoleFTOTab in the 'FTO' area.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupFTO','Show FTO section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleSetupFTO, definition 178. Admin holds both this and RoleFTOTab by
        ' default, while FTO holds neither.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupFTO','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupFTO','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupFTO','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupFTO','0','admin','admin',getdate(),getdate())")

        ' RoleSetupStudentExperience is definition 179. After its group there are 695 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupStudentExperience','Show Student Experience section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupStudentExperience','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupStudentExperience','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupStudentExperience','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupStudentExperience','0','admin','admin',getdate(),getdate())")


        ' RoleSetupOrganization, definition 180. It is distinct from RoleOrganizationTab, which
        ' all four roles hold.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupOrganization','Show Organization section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupOrganization','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupOrganization','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupOrganization','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupOrganization','0','admin','admin',getdate(),getdate())")

        ' RoleSetupProviders is definition 181. After its group there are 703 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupProviders','Show Providers section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupProviders','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupProviders','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupProviders','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupProviders','0','admin','admin',getdate(),getdate())")

        ' RoleSetupLogistics, definition 182. After its group there are 707 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupLogistics','Show Logistics section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupLogistics','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupLogistics','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupLogistics','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupLogistics','0','admin','admin',getdate(),getdate())")

        ' RoleSetupCourses is separate from RoleContentCoursesSection in Content: Setup's one is
        ' Admin-only, Content's one is on for all four roles.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupCourses','Show Courses section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleSetupCourses, definition 183. After its group there are 711 grant
        ' rows.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupCourses','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupCourses','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupCourses','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupCourses','0','admin','admin',getdate(),getdate())")

        ' RoleSetupStudentFields is definition 184. After its group there are 715 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupStudentFields','Show Student fields section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupStudentFields','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupStudentFields','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupStudentFields','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupStudentFields','0','admin','admin',getdate(),getdate())")

        ' RoleSetupHousekeeping, definition 185. Its grants follow the Admin-only pattern of every
        ' Setup group.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupHousekeeping','Show Housekeeping section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupHousekeeping','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupHousekeeping','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupHousekeeping','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupHousekeeping','0','admin','admin',getdate(),getdate())")

        ' RoleSetupMisc is definition 186. It is separate from RoleReportsMiscTabView in Reports.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupMisc','Show Miscellaneous section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupMisc','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupMisc','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupMisc','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupMisc','0','admin','admin',getdate(),getdate())")

        ' RoleSetupTuition, definition 187. After its group there are 727 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupTuition','Show Tuition section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupTuition','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupTuition','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupTuition','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupTuition','0','admin','admin',getdate(),getdate())")

        ' RoleSetupScorm is definition 188. After its group there are 731 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupScorm','Show Scorm section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupScorm','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupScorm','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupScorm','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupScorm','0','admin','admin',getdate(),getdate())")

        ' RoleSetupArchive, definition 189. After its group there are 735 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupArchive','Show Archive section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupArchive','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupArchive','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupArchive','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupArchive','0','admin','admin',getdate(),getdate())")

        ' Last Setup permission. After it, Setup totals 19 permissions with 19 grants on and 57
        ' off.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Setup',1,1,1,1,0,'RoleSetupLodging','Show Lodging section'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleSetupLodging, definition 190. When this group ends the company has 739
        ' grant rows, 73 of them off.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSetupLodging','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSetupLodging','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSetupLodging','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSetupLodging','0','admin','admin',getdate(),getdate())")

        '---------Create----------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Create',1,1,1,1,0,'RoleCreateTab','Show Create tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Create area: a single permission, on only for Admin.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCreateTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor off for the Create tab. RoleCreateTab is definition 191, and its group brings
        ' the company to 743 grant rows and 76 off rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCreateTab','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCreateTab','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCreateTab','0','admin','admin',getdate(),getdate())")

        '---------Others----------
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleTranscriptsTab','Show Transcripts tab'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' The area text stored is 'Other'. It has 12 permissions. The first seven (Transcripts
        ' through Costs) are on for all four roles, and the last five (ImportExport, News,
        ' Supervisor, Instructor, Reimburse) are on only for Admin.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleTranscriptsTab','1','admin','admin',getdate(),getdate())")
        ' Supervisor's row for RoleTranscriptsTab. This definition is number 192, and its group
        ' reaches 747 grant rows.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleTranscriptsTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleTranscriptsTab','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleTranscriptsTab','1','admin','admin',getdate(),getdate())")

        ' RoleEvaluations is definition 193. Its description is a single word, and the name still
        ' carries the Role prefix used by the grants.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleEvaluations','Evaluations'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEvaluations','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEvaluations','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEvaluations','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEvaluations','1','admin','admin',getdate(),getdate())")

        ' RoleClassroom, definition 194. After its group there are 755 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleClassroom','Classroom'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleClassroom','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleClassroom','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleClassroom','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleClassroom','1','admin','admin',getdate(),getdate())")

        ' RoleCompetence is definition 195. After its group there are 759 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleCompetence','Competence'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCompetence','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCompetence','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCompetence','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCompetence','1','admin','admin',getdate(),getdate())")

        ' RoleDiscuss, definition 196. All four of its rows are on.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleDiscuss','Discuss'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleDiscuss','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleDiscuss','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleDiscuss','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleDiscuss','1','admin','admin',getdate(),getdate())")

        ' RoleEmail is definition 197. After its group there are 767 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleEmail','Email'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleEmail','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleEmail','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleEmail','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleEmail','1','admin','admin',getdate(),getdate())")

        ' RoleCosts, definition 198, is the last 'Other' permission that is on for all four roles.
        ' After its group there are 771 grant rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleCosts','Costs'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleCosts','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleCosts','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleCosts','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleCosts','1','admin','admin',getdate(),getdate())")

        ' First of the five Admin-only permissions that close the method.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleImportExport','Import/Export'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleImportExport, definition 199. The slash in its description is an
        ' ordinary character inside the literal.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleImportExport','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleImportExport','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleImportExport','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleImportExport','0','admin','admin',getdate(),getdate())")

        ' RoleNews is definition 200. After its group there are 779 grant rows and 82 off rows.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleNews','News'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleNews','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleNews','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleNews','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleNews','0','admin','admin',getdate(),getdate())")

        ' The name matches a role name, but it is an ordinary permission row and its grants follow
        ' the same RoleId pairing as every other block.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleSupervisor','Supervisor'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleSupervisor, definition 201. The RoleName 'Supervisor' in the row below
        ' is the role, while 'RoleSupervisor' is the permission, so both strings appear side by
        ' side in that row.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleSupervisor','1','admin','admin',getdate(),getdate())")
        ' The Supervisor role's own row for RoleSupervisor is off. Of the four roles, only Admin
        ' holds this permission by default.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleSupervisor','0','admin','admin',getdate(),getdate())")
        ' Instructor off for RoleSupervisor. After FTO's row below, the company has 783 grant rows
        ' and 85 off rows.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleSupervisor','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleSupervisor','0','admin','admin',getdate(),getdate())")


        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleInstructor','Instructor'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleInstructor, definition 202. Its group adds three more off rows, for
        ' 88.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleInstructor','1','admin','admin',getdate(),getdate())")
        ' Likewise, the Instructor role does not hold RoleInstructor by default; only Admin does.
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleInstructor','0','admin','admin',getdate(),getdate())")
        ' The Instructor role's row for RoleInstructor, with IsOn '0'. RoleId 3 and the permission
        ' name differ only by the Role prefix, so editing one must not change the other.
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleInstructor','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleInstructor','0','admin','admin',getdate(),getdate())")

        ' Last definition and grant group. After it the company has one definition per permission
        ' and, apart from the three role tabs and three definition-only tabs, four grant rows
        ' each.
        rolepermissionId = ExecuteScalar(sqlqry1 & "('Other',1,1,1,1,0,'RoleReimburse','Reimburse'," & CompanyId & ",'admin','admin',getdate(),getdate());SELECT CAST(scope_identity() AS int);")
        ' Admin row for RoleReimburse, definition 203, the last definition of the run.
        ExecuteSQL(sqlqry2 & "  1, " & rolepermissionId & ",'Admin','RoleReimburse','1','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  2, " & rolepermissionId & ",'Supervisor','RoleReimburse','0','admin','admin',getdate(),getdate())")
        ExecuteSQL(sqlqry2 & "  3, " & rolepermissionId & ",'Instructor','RoleReimburse','0','admin','admin',getdate(),getdate())")
        ' This is the last grant the method writes, the 791st, and the 91st with IsOn '0'. Nothing
        ' follows, so the method ends with the FTO row of RoleReimburse.
        ExecuteSQL(sqlqry2 & "  4, " & rolepermissionId & ",'FTO','RoleReimburse','0','admin','admin',getdate(),getdate())")
    End Sub

End Class
