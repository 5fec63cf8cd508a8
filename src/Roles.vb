' Runs administrative SQL against the database named by the AdminDBConnectionString configuration
' entry, and can rebuild the role tables from template copies. Both classes carry the same four
' private helpers. Each helper opens its own connection, runs one command and disposes it, so only
' the connection string and the reader field outlive a call. In RolesHelper2,
' CheckRoleTableIntegrity is the entry point. When tblRoles holds fewer rows than the minimum, it
' refills tblRoles from XRoles and then refills the permission and role-permission link tables
' from their X-prefixed counterparts, with each statement committing on its own.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class RolesHelper
    Private CompanyId As Integer
    ''' <summary>
    ''' Connection string read once in the constructor and reused by GetValue, ExecuteSQL and
    ''' ExecuteScalar; GetMaxLength reads the same configuration entry again itself.
    ''' </summary>
    Private strConnectionAdminDB As String
    ''' <summary>
    ''' Reader shared by GetMaxLength and GetValue; each call reassigns it and closes it before
    ''' returning, so one instance must not run those two methods at the same time from different
    ''' threads.
    ''' </summary>
    Private dr1 As SqlDataReader

    Sub New()
        ' The configuration indexer returns Nothing for an unknown name, so a missing
        ' AdminDBConnectionString entry makes this constructor throw a NullReferenceException
        ' before any query can run.
        strConnectionAdminDB = ConfigurationManager.ConnectionStrings.Item("AdminDBConnectionString").ConnectionString
    End Sub

    ''' <summary>
    ''' Returns the ColumnSize that the result schema reports for the first column of SELECT FLD
    ''' FROM TBL, or 0 when the query returns no rows, because the schema is only read inside the
    ''' row loop. FLD and TBL are inserted into the SQL text as they are, so they must already be
    ''' valid column and table expressions.
    ''' </summary>
    Private Function GetMaxLength(ByVal FLD As String, ByVal TBL As String) As Integer
        Dim intMaxLength As Integer = 0
        Dim myConnection = New SqlConnection(ConfigurationManager.ConnectionStrings.Item("AdminDBConnectionString").ConnectionString)
        ' Using disposes the connection and command even when Open or the query throws; the
        ' explicit Close calls below are reached only on success.
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                ' For example, FLD "RoleName" and TBL "tblRoles" produce the text SELECT RoleName
                ' FROM tblRoles.
                myCommand.CommandText = "SELECT " & FLD & " FROM " & TBL
                dr1 = myCommand.ExecuteReader
                While dr1.Read
                    ' The schema table has one row per result column, so row 0 describes FLD; a
                    ' varchar(50) column reports 50. The value is the same on every row, so later
                    ' rows only repeat the assignment, and the Object is converted implicitly to
                    ' Integer.
                    intMaxLength = dr1.GetSchemaTable()(0).Item("ColumnSize")
                End While
                dr1.Close()
                myConnection.Close()
            End Using
        End Using
        Return intMaxLength
    End Function
    ''' <summary>
    ''' Runs a query and returns the first column of the last row read as a string, or an empty
    ''' string when no rows come back; a database NULL also becomes an empty string through DBNull's
    ''' ToString. The declared type is Object, so callers compare the result with late binding.
    ''' </summary>
    Private Function GetValue(ByVal SQL As String) As Object
        Dim ReturnValue As String = String.Empty
        Dim myConnection = New SqlConnection(strConnectionAdminDB)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = SQL
                dr1 = myCommand.ExecuteReader
                While dr1.Read
                    ' Each row overwrites the previous value, so for multi-row results only the
                    ' last row's first column is kept.
                    ReturnValue = dr1.Item(0).ToString()
                End While
                dr1.Close()
                myConnection.Close()
            End Using
        End Using
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Runs a statement that returns no rows, such as INSERT, DELETE or TRUNCATE, on a fresh
    ''' connection; any database error propagates and stops whichever sequence of calls it is part
    ''' of.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal SQL As String)
        Dim myConnection = New SqlConnection(strConnectionAdminDB)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = SQL
                ' The affected-row count returned here is discarded.
                myCommand.ExecuteNonQuery()
                myConnection.Close()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns the first column of the first row converted to Integer. When the query yields no
    ''' rows, ExecuteScalar returns Nothing, which converts to 0, while a database NULL or a value
    ''' that cannot be converted raises a cast exception.
    ''' </summary>
    Private Function ExecuteScalar(ByVal SQL As String) As Integer
        Dim Result As Integer
        Dim myConnection = New SqlConnection(strConnectionAdminDB)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = SQL
                Result = myCommand.ExecuteScalar()
                myConnection.Close()
            End Using
        End Using
        Return Result
    End Function

End Class

''' <summary>
''' Checks that the role table has its minimum content and, if not, restores roles and permissions
''' from template tables, using its own copy of the same data-access helpers.
''' </summary>
Public Class RolesHelper2
    ''' <summary>
    ''' Row count below which tblRoles is rebuilt; a count of 3 triggers a reset, while 4 or more
    ''' leaves every table untouched.
    ''' </summary>
    Private Const MinNoOfRoles As Int32 = 4
    Private CompanyId As Integer
    Private strConnectionAdminDB As String
    Private dr1 As SqlDataReader

    Sub New()
        strConnectionAdminDB = ConfigurationManager.ConnectionStrings.Item("AdminDBConnectionString").ConnectionString
    End Sub
    ''' <summary>
    ''' ResetRoles runs first, so an exception there leaves the permission tables as they were. When
    ''' the count already meets the minimum nothing is written, so repeated calls change nothing
    ''' once the tables are filled.
    ''' </summary>
    Public Sub CheckRoleTableIntegrity()
        ' GetValue returns the count as a string such as "3"; the late-bound comparison converts
        ' it to a number, so 3 < 4 is true and both resets run.
        If GetValue("select count(1) from tblRoles") < MinNoOfRoles Then
            ResetRoles()
            ResetRolesPermissions()
        End If
    End Sub
    ''' <summary>
    ''' Clears role assignments above RoleId 4, empties tblRoles and copies every row of XRoles into
    ''' it. Assignments with RoleId 1 to 4 survive and stay attached to whatever rows hold those ids
    ''' after the copy.
    ''' </summary>
    Private Sub ResetRoles()
        Dim SQLInsert As String
        ' The column list here and the SELECT list below must name the same columns in the same
        ' order, because INSERT ... SELECT matches columns by position, not by name; a new column
        ' has to be added to both lists at the same place.
        SQLInsert = " INSERT INTO tblRoles"
        SQLInsert += "  (RoleTemplateId, RoleName, RoleDescription, RoleDefault, BasedOnRole, Converted, RoleStudentsTab, RoleAdministratorTab, RoleSupervisorTab, "
        SQLInsert += "  RoleInstructorTab, RoleDepartmentTab, RoleSectionTab, RoleGroupTab, RoleOrganization, RoleAssets, RoleStudents, RoleStudentsAdd, RoleStudentsModify, "
        SQLInsert += "  RoleStudentsDelete, RoleStudentsAssignRole, RoleStudentsShowPrimaryId, RoleStudentsShowStudentId, RoleStudentsShowPID, RoleStudentsShowBadgeNo, "
        SQLInsert += "  RoleStudentsShowSSNo, RoleModifyStudentDetails, RoleModifyStudentFirearm, RoleModifyStudentOrganization, RoleModifyLoginPassword, RoleAddPicture, "
        SQLInsert += "  RoleAddSupportingResource, RoleRemoveSupportingResource, RoleAddEmploymentRecord, RoleRemoveEmploymentRecord, RoleStudentsCopyTranscripts, "
        SQLInsert += "  RoleStudentsSecurity, RoleResources, RoleResourcesAdd, RoleResourcesModify, RoleResourcesDelete, RoleCatalog, RoleCatalogDelete, RoleCatalogLive, "
        SQLInsert += "  RoleCatalogProperties, RoleCatalogAddCatalog, RoleCurriculum, RoleCurriculumDelete, RoleCompetence, RoleLive, RoleLiveAddaNewRoster, RoleCertificate, "
        SQLInsert += "  RoleCertificateAdd, RoleCertificateDelete, RoleCertificateAssigned, RoleCertificateIssue, RoleCertificateBulkIssue, RoleCertificateBulkDelete, RoleApprove, "
        SQLInsert += "  RoleEnroll, RoleEnrollOnlineOpen, RoleEnrollLiveOpen, RoleEnrollCurriculumOpen, RoleEnrollApprove, RoleEnrollOnline, RoleEnrollLive, RoleEnrollCurriculum, "
        SQLInsert += "  RoleTranscripts, RoleEvaluations, RoleAnalysis, RoleReports, RoleDiscuss, RoleEmail, RoleCosts, RoleImportExport, RoleNews, RoleSupervisor, RoleInstructor, "
        SQLInsert += "  RoleClassroom, RoleReimburse, RoleSetup, RoleFTO, RoleCreate, RoleSupervisorOrganization, RoleSupervisorStudents, RoleSupervisorStudentsAdd, "
        SQLInsert += "  RoleSupervisorStudentsModify, RoleSupervisorStudentsDelete, RoleSupervisorStudentsShowPrimaryId, RoleSupervisorStudentsShowStudentId, "
        SQLInsert += "  RoleSupervisorStudentsShowPID, RoleSupervisorStudentsShowBadgeNo, RoleSupervisorStudentsShowSSNo, RoleSupervisorModifyStudentDetails, "
        SQLInsert += "  RoleSupervisorModifyStudentFirearm, RoleSupervisorModifyStudentOrganization, RoleSupervisorModifyLoginPassword, RoleSupervisorAddPicture, "
        SQLInsert += "  RoleSupervisorAddSupportingResource, RoleSupervisorRemoveSupportingResource, RoleSupervisorAddEmploymentRecord, "
        SQLInsert += "  RoleSupervisorRemoveEmploymentRecord, RoleSupervisorResources, RoleSupervisorResourcesAdd, RoleSupervisorResourcesModify, "
        SQLInsert += "  RoleSupervisorResourcesDelete, RoleSupervisorCatalog, RoleSupervisorCatalogDelete, RoleSupervisorCatalogLive, RoleSupervisorCatalogProperties, "
        SQLInsert += "  RoleSupervisorCatalogAddCatalog, RoleSupervisorApprove, RoleSupervisorEnroll, RoleSupervisorEnrollAddAllow, RoleSupervisorEnrollRemoveAllow, "
        SQLInsert += "  RoleSupervisorTranscripts, RoleSupervisorDiscuss, RoleSupervisorHome, RoleSupervisorCurriculum, RoleSupervisorCurriculumDelete, RoleSupervisorFTO, "
        SQLInsert += "  RoleSupervisorCreate, RoleInstructorOrganization, RoleInstructorStudents, RoleInstructorStudentsAdd, RoleInstructorStudentsModify, RoleInstructorStudentsDelete, "
        SQLInsert += "  RoleInstructorStudentsShowPrimaryId, RoleInstructorStudentsShowStudentId, RoleInstructorStudentsShowPID, RoleInstructorStudentsShowBadgeNo, "
        SQLInsert += "  RoleInstructorStudentsShowSSNo, RoleInstructorModifyStudentDetails, RoleInstructorModifyStudentFirearm, RoleInstructorModifyStudentOrganization, "
        SQLInsert += "  RoleInstructorModifyLoginPassword, RoleInstructorAddPicture, RoleInstructorAddSupportingResource, RoleInstructorRemoveSupportingResource, "
        SQLInsert += "  RoleInstructorAddEmploymentRecord, RoleInstructorRemoveEmploymentRecord, RoleInstructorResources, RoleInstructorResourcesAdd, "
        SQLInsert += "  RoleInstructorResourcesModify, RoleInstructorResourcesDelete, RoleInstructorCatalog, RoleInstructorCatalogDelete, RoleInstructorCatalogLive, "
        SQLInsert += "  RoleInstructorCatalogProperties, RoleInstructorCatalogAddCatalog, RoleInstructorLive, RoleInstructorLiveAddaNewRoster, RoleInstructorEnroll, "
        SQLInsert += "  RoleInstructorEnrollAddAllow, RoleInstructorEnrollRemoveAllow, RoleInstructorEnrollOnlineOpen, RoleInstructorEnrollLiveOpen, RoleInstructorEnrollCurriculumOpen, "
        SQLInsert += "  RoleInstructorEnrollApprove, RoleInstructorEnrollOnline, RoleInstructorEnrollLive, RoleInstructorEnrollCurriculum, RoleInstructorTranscripts, "
        SQLInsert += "  RoleInstructorEvaluations, RoleInstructorReports, RoleInstructorDiscuss, RoleInstructorHome, RoleInstructorCurriculum, RoleInstructorCurriculumDelete, "
        SQLInsert += "  RoleInstructorFTO, RoleInstructorCreate, RoleFTOOrganization, RoleFTOStudents, RoleFTOStudentsAdd, RoleFTOStudentsModify, RoleFTOStudentsDelete, "
        SQLInsert += "  RoleFTOResources, RoleFTOResourcesAdd, RoleFTOResourcesModify, RoleFTOResourcesDelete, RoleFTOCatalog, RoleFTOCatalogDelete, RoleFTOCatalogLive, "
        SQLInsert += "  RoleFTOCatalogProperties, RoleFTOCatalogAddCatalog, RoleFTOApprove, RoleFTOEnroll, RoleFTOEnrollAddAllow, RoleFTOEnrollRemoveAllow, RoleFTOTranscripts, "
        SQLInsert += "  RoleFTODiscuss, RoleFTOHome, RoleFTOCurriculum, RoleFTOCurriculumDelete, RoleFTOFTO, RoleFTOCreate, RoleUploadCourse, RoleViewPolicy, "
        SQLInsert += "  RoleDeletePolicy, RoleAddPolicy, RoleModifyPolicy, RoleUploadPolicy, RoleViewSurvey, RoleDeleteSurvey, RoleAddSurvey, RoleModifySurvey, RoleUploadSurvey, "
        SQLInsert += "  CompanyId, CreateUser, CreateDate, ModifyUser, ModifyDate)"
        ' RoleId appears in neither list, so each copied row's RoleId comes from tblRoles itself
        ' rather than from XRoles.
        SQLInsert += " SELECT        RoleTemplateId, RoleName, RoleDescription, RoleDefault, BasedOnRole, Converted, RoleStudentsTab, RoleAdministratorTab, RoleSupervisorTab, "
        SQLInsert += "  RoleInstructorTab, RoleDepartmentTab, RoleSectionTab, RoleGroupTab, RoleOrganization, RoleAssets, RoleStudents, RoleStudentsAdd, RoleStudentsModify, "
        SQLInsert += "  RoleStudentsDelete, RoleStudentsAssignRole, RoleStudentsShowPrimaryId, RoleStudentsShowStudentId, RoleStudentsShowPID, RoleStudentsShowBadgeNo, "
        SQLInsert += "  RoleStudentsShowSSNo, RoleModifyStudentDetails, RoleModifyStudentFirearm, RoleModifyStudentOrganization, RoleModifyLoginPassword, RoleAddPicture, "
        SQLInsert += "  RoleAddSupportingResource, RoleRemoveSupportingResource, RoleAddEmploymentRecord, RoleRemoveEmploymentRecord, RoleStudentsCopyTranscripts, "
        SQLInsert += "  RoleStudentsSecurity, RoleResources, RoleResourcesAdd, RoleResourcesModify, RoleResourcesDelete, RoleCatalog, RoleCatalogDelete, RoleCatalogLive, "
        SQLInsert += "  RoleCatalogProperties, RoleCatalogAddCatalog, RoleCurriculum, RoleCurriculumDelete, RoleCompetence, RoleLive, RoleLiveAddaNewRoster, RoleCertificate, "
        SQLInsert += "  RoleCertificateAdd, RoleCertificateDelete, RoleCertificateAssigned, RoleCertificateIssue, RoleCertificateBulkIssue, RoleCertificateBulkDelete, RoleApprove, "
        SQLInsert += "  RoleEnroll, RoleEnrollOnlineOpen, RoleEnrollLiveOpen, RoleEnrollCurriculumOpen, RoleEnrollApprove, RoleEnrollOnline, RoleEnrollLive, RoleEnrollCurriculum, "
        SQLInsert += "  RoleTranscripts, RoleEvaluations, RoleAnalysis, RoleReports, RoleDiscuss, RoleEmail, RoleCosts, RoleImportExport, RoleNews, RoleSupervisor, RoleInstructor, "
        SQLInsert += "  RoleClassroom, RoleReimburse, RoleSetup, RoleFTO, RoleCreate, RoleSupervisorOrganization, RoleSupervisorStudents, RoleSupervisorStudentsAdd, "
        SQLInsert += "  RoleSupervisorStudentsModify, RoleSupervisorStudentsDelete, RoleSupervisorStudentsShowPrimaryId, RoleSupervisorStudentsShowStudentId, "
        SQLInsert += "  RoleSupervisorStudentsShowPID, RoleSupervisorStudentsShowBadgeNo, RoleSupervisorStudentsShowSSNo, RoleSupervisorModifyStudentDetails, "
        SQLInsert += "  RoleSupervisorModifyStudentFirearm, RoleSupervisorModifyStudentOrganization, RoleSupervisorModifyLoginPassword, RoleSupervisorAddPicture, "
        SQLInsert += "  RoleSupervisorAddSupportingResource, RoleSupervisorRemoveSupportingResource, RoleSupervisorAddEmploymentRecord, "
        SQLInsert += "  RoleSupervisorRemoveEmploymentRecord, RoleSupervisorResources, RoleSupervisorResourcesAdd, RoleSupervisorResourcesModify, "
        SQLInsert += "  RoleSupervisorResourcesDelete, RoleSupervisorCatalog, RoleSupervisorCatalogDelete, RoleSupervisorCatalogLive, RoleSupervisorCatalogProperties, "
        SQLInsert += "  RoleSupervisorCatalogAddCatalog, RoleSupervisorApprove, RoleSupervisorEnroll, RoleSupervisorEnrollAddAllow, RoleSupervisorEnrollRemoveAllow, "
        SQLInsert += "  RoleSupervisorTranscripts, RoleSupervisorDiscuss, RoleSupervisorHome, RoleSupervisorCurriculum, RoleSupervisorCurriculumDelete, RoleSupervisorFTO, "
        SQLInsert += "  RoleSupervisorCreate, RoleInstructorOrganization, RoleInstructorStudents, RoleInstructorStudentsAdd, RoleInstructorStudentsModify, RoleInstructorStudentsDelete, "
        SQLInsert += "  RoleInstructorStudentsShowPrimaryId, RoleInstructorStudentsShowStudentId, RoleInstructorStudentsShowPID, RoleInstructorStudentsShowBadgeNo, "
        SQLInsert += "  RoleInstructorStudentsShowSSNo, RoleInstructorModifyStudentDetails, RoleInstructorModifyStudentFirearm, RoleInstructorModifyStudentOrganization, "
        SQLInsert += "  RoleInstructorModifyLoginPassword, RoleInstructorAddPicture, RoleInstructorAddSupportingResource, RoleInstructorRemoveSupportingResource, "
        SQLInsert += "  RoleInstructorAddEmploymentRecord, RoleInstructorRemoveEmploymentRecord, RoleInstructorResources, RoleInstructorResourcesAdd, "
        SQLInsert += "  RoleInstructorResourcesModify, RoleInstructorResourcesDelete, RoleInstructorCatalog, RoleInstructorCatalogDelete, RoleInstructorCatalogLive, "
        SQLInsert += "  RoleInstructorCatalogProperties, RoleInstructorCatalogAddCatalog, RoleInstructorLive, RoleInstructorLiveAddaNewRoster, RoleInstructorEnroll, "
        SQLInsert += "  RoleInstructorEnrollAddAllow, RoleInstructorEnrollRemoveAllow, RoleInstructorEnrollOnlineOpen, RoleInstructorEnrollLiveOpen, RoleInstructorEnrollCurriculumOpen, "
        SQLInsert += "  RoleInstructorEnrollApprove, RoleInstructorEnrollOnline, RoleInstructorEnrollLive, RoleInstructorEnrollCurriculum, RoleInstructorTranscripts, "
        SQLInsert += "  RoleInstructorEvaluations, RoleInstructorReports, RoleInstructorDiscuss, RoleInstructorHome, RoleInstructorCurriculum, RoleInstructorCurriculumDelete, "
        SQLInsert += "  RoleInstructorFTO, RoleInstructorCreate, RoleFTOOrganization, RoleFTOStudents, RoleFTOStudentsAdd, RoleFTOStudentsModify, RoleFTOStudentsDelete, "
        SQLInsert += "  RoleFTOResources, RoleFTOResourcesAdd, RoleFTOResourcesModify, RoleFTOResourcesDelete, RoleFTOCatalog, RoleFTOCatalogDelete, RoleFTOCatalogLive, "
        SQLInsert += "  RoleFTOCatalogProperties, RoleFTOCatalogAddCatalog, RoleFTOApprove, RoleFTOEnroll, RoleFTOEnrollAddAllow, RoleFTOEnrollRemoveAllow, RoleFTOTranscripts, "
        SQLInsert += "  RoleFTODiscuss, RoleFTOHome, RoleFTOCurriculum, RoleFTOCurriculumDelete, RoleFTOFTO, RoleFTOCreate, RoleUploadCourse, RoleViewPolicy, "
        SQLInsert += "  RoleDeletePolicy, RoleAddPolicy, RoleModifyPolicy, RoleUploadPolicy, RoleViewSurvey, RoleDeleteSurvey, RoleAddSurvey, RoleModifySurvey, RoleUploadSurvey, "
        SQLInsert += "  CompanyId, CreateUser, CreateDate, ModifyUser, ModifyDate"
        ' Rows are copied unchanged, including CompanyId and the audit columns, so the template
        ' table decides which company and creation data the restored roles carry.
        SQLInsert += " FROM XRoles"
        ' Runs before the truncate; the RoleId > 4 filter keeps assignments to ids 1 through 4.
        ExecuteSQL("Delete from tblStudentRoles where RoleId >4")
        ' TRUNCATE removes every row at once. If the insert after it fails, tblRoles stays empty
        ' until the next check, where a count of 0 triggers another reset.
        ExecuteSQL("Truncate table tblRoles")
        ExecuteSQL(SQLInsert)

    End Sub
    ''' <summary>
    ''' Empties and reloads tblRolePermissions from XRolePermissions, then does the same for the
    ''' tblRoles_RolePermissions link table from XRoles_RolePermissions, each truncate immediately
    ''' followed by its copy.
    ''' </summary>
    Private Sub ResetRolesPermissions()
        ExecuteSQL("Truncate table tblRolePermissions")
        Dim SQLInsert As String
        SQLInsert = " INSERT INTO tblRolePermissions"
        ' As in ResetRoles, the target and source column lists must stay in the same order; the
        ' permission's own id is not listed, so the table supplies it.
        SQLInsert += "  (PermissionName, PermissionDescription, AppliesToWhatCode, Section, Admin, Supervisor, Instructor, FTO, Student, CompanyId, CreateUser, CreateDate, "
        SQLInsert += "  ModifyUser, ModifyDate)"
        SQLInsert += " SELECT PermissionName, PermissionDescription, AppliesToWhatCode, Section, Admin, Supervisor, Instructor, FTO, Student, CompanyId, CreateUser, CreateDate, "
        SQLInsert += "  ModifyUser, ModifyDate"
        SQLInsert += " FROM XRolePermissions"
        ExecuteSQL(SQLInsert)
        ' The link rows take RoleId and RolePermissionId straight from the template, unlike the
        ' two tables rebuilt before, so those ids must match the ones tblRoles and
        ' tblRolePermissions hold after their reload.
        ExecuteSQL("Truncate table tblRoles_RolePermissions")
        SQLInsert = " INSERT INTO tblRoles_RolePermissions"
        SQLInsert += "  (RoleId,RolePermissionId, PermissionName,RoleName,IsOn,CompanyId, CreateUser, CreateDate, ModifyUser, ModifyDate)"
        ' RoleName and PermissionName are copied as stored in the template rather than looked up
        ' from the reloaded tables, so they stay correct only while the templates agree with each
        ' other.
        SQLInsert += " SELECT RoleId,RolePermissionId, PermissionName,RoleName,IsOn,CompanyId, CreateUser, CreateDate, ModifyUser, ModifyDate"
        SQLInsert += " FROM XRoles_RolePermissions"
        ExecuteSQL(SQLInsert)
    End Sub
    ''' <summary>
    ''' Same behavior as the helper of the same name in RolesHelper: the ColumnSize of the first
    ''' selected column, or 0 when no rows come back.
    ''' </summary>
    Private Function GetMaxLength(ByVal FLD As String, ByVal TBL As String) As Integer
        Dim intMaxLength As Integer = 0
        Dim myConnection = New SqlConnection(ConfigurationManager.ConnectionStrings.Item("AdminDBConnectionString").ConnectionString)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = "SELECT " & FLD & " FROM " & TBL
                dr1 = myCommand.ExecuteReader
                While dr1.Read
                    intMaxLength = dr1.GetSchemaTable()(0).Item("ColumnSize")
                End While
                dr1.Close()
                myConnection.Close()
            End Using
        End Using
        Return intMaxLength
    End Function
    ''' <summary>
    ''' Returns the last row's first column as a string, or an empty string for no rows;
    ''' CheckRoleTableIntegrity relies on a COUNT query always producing exactly one row.
    ''' </summary>
    Private Function GetValue(ByVal SQL As String) As Object
        Dim ReturnValue As String = String.Empty
        Dim myConnection = New SqlConnection(strConnectionAdminDB)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = SQL
                dr1 = myCommand.ExecuteReader
                While dr1.Read
                    ReturnValue = dr1.Item(0).ToString()
                End While
                dr1.Close()
                myConnection.Close()
            End Using
        End Using
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Each call opens and closes its own connection, so in ResetRoles and ResetRolesPermissions
    ''' every statement commits on its own, and an earlier one is not undone when a later one
    ''' throws.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal SQL As String)
        Dim myConnection = New SqlConnection(strConnectionAdminDB)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = SQL
                myCommand.ExecuteNonQuery()
                myConnection.Close()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' A query with no rows gives 0 through the conversion of Nothing; a NULL value or one that
    ''' cannot be converted raises a cast exception.
    ''' </summary>
    Private Function ExecuteScalar(ByVal SQL As String) As Integer
        Dim Result As Integer
        Dim myConnection = New SqlConnection(strConnectionAdminDB)
        Using (myConnection)
            Dim myCommand = myConnection.CreateCommand()
            Using (myCommand)
                myConnection.Open()
                myCommand.CommandText = SQL
                Result = myCommand.ExecuteScalar()
                myConnection.Close()
            End Using
        End Using
        Return Result
    End Function

End Class
