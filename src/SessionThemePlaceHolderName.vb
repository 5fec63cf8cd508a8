Imports Microsoft.VisualBasic
Imports System
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls


''' <summary>
''' Holds the renameable on-screen labels for the signed-in user. The values live in Session, so
''' each user sees the labels for their own company and role. The Shared members hold only keys and
''' defaults, which are the same for all users.
''' </summary>
Public Class SessionThemePlaceHolderName
    ''' <summary>
    ''' Built-in labels, used when tblTheme has no matching row or a column is null.
    ''' </summary>
    Const STUDENTLIST_NAME_FOR_STUDENTS = "Student"
    ''' <summary>
    ''' Like every constant here, this one has no access modifier and so is Private to the class.
    ''' Code elsewhere sees a default only after AssignVariables or AssignVariablesV2 has copied it
    ''' into Session through a property.
    ''' </summary>
    Const STUDENTLIST_NAME_FOR_PID = "PID"
    Const STUDENTLIST_NAME_FOR_STUDENTID = "Student Id"
    Const STUDENTLIST_NAME_FOR_JOBTITLE = "Job Title"
    Const STUDENTLIST_NAME_FOR_JOBFAMILY = "Job Family"
    Const STUDENTLIST_NAME_FOR_JOBFUNCTION = "Job Function"
    Const STUDENTLIST_NAME_FOR_CEUContactHours = "CEU Hours"
    Const STUDENTLIST_NAME_FOR_CEUCreditCategories = "CEU Categories"
    Const STUDENTLIST_NAME_FOR_CurriculumCode = "Curriculum Code"
    Const STUDENTLIST_NAME_FOR_CourseCaseType = "Course Case Type"
    Const STUDENTLIST_NAME_FOR_Competency = "Competency"
    Const STUDENTLIST_NAME_FOR_Skills = "Skills"
    Const STUDENTLIST_NAME_FOR_EQUIPMENT = "Equipment"
    Const STUDENTLIST_NAME_FOR_BADGENO = "Badge No"
    Const STUDENTLIST_NAME_FOR_SUPERVISOR = "Supervisor"
    Const STUDENTLIST_NAME_FOR_FTO = "FTO"

    ''' <summary>
    ''' Singular and plural are separate constants, separate Session keys ("Certificate" and
    ''' "Certificates") and separate tblTheme columns. No code here derives one from the other.
    ''' </summary>
    Const NAME_FOR_Certificate = "Certificate"
    Const NAME_FOR_CertificatePlural = "Certificates"

    ''' <summary>
    ''' Each of these fields is a Session key, not a label. It starts as the built-in default text,
    ''' so a renamed label is stored under a key such as "Student" or "Supervisor". Keys must stay
    ''' distinct from each other and from any other Session entry that uses the same plain word, or
    ''' the values overwrite each other. The fields are Shared and writable, so changing one moves
    ''' the key for every user of the application.
    ''' </summary>
    Shared _StudentListNameforStudents As String = STUDENTLIST_NAME_FOR_STUDENTS
    ''' <summary>
    ''' These fields have no access modifier, so they are Private, and no method here assigns to
    ''' them after initialization, so each key keeps its initial text. A property's Get and Set read
    ''' the same field, so they always agree on the key.
    ''' </summary>
    Shared _StudentListNameforPID As String = STUDENTLIST_NAME_FOR_PID
    ''' <summary>
    ''' "Student Id" and the "Student" key above are different strings, so they are separate Session
    ''' entries even though one starts with the other.
    ''' </summary>
    Shared _StudentListNameforStudentId As String = STUDENTLIST_NAME_FOR_STUDENTID
    Shared _StudentListNameforJobTitle As String = STUDENTLIST_NAME_FOR_JOBTITLE
    Shared _StudentListNameforJobFamily As String = STUDENTLIST_NAME_FOR_JOBFAMILY
    Shared _StudentListNameforJobFunction As String = STUDENTLIST_NAME_FOR_JOBFUNCTION
    ''' <summary>
    ''' This key is not the default label "CEU Hours". Editing STUDENTLIST_NAME_FOR_CEUContactHours
    ''' changes the text shown but not where it is stored. The CEU categories key below works the
    ''' same way. For the other labels, editing the constant also moves the Session key, and values
    ''' already stored under the old key are no longer found.
    ''' </summary>
    Shared _StudentListNameforCEUContactHours As String = "CEU Contact Hours"
    Shared _StudentListNameforCEUCreditCategories As String = "CEU Credit Categories"
    ''' <summary>
    ''' Session keys may contain spaces. This one, like "Student Id" and "Badge No", is the exact
    ''' default text, spaces included.
    ''' </summary>
    Shared _StudentListNameforCurriculumCode As String = STUDENTLIST_NAME_FOR_CurriculumCode
    ''' <summary>
    ''' Neither AssignVariables method sets this key, so the property reads empty unless something
    ''' else stores a value under "ReasonForTraining".
    ''' </summary>
    Shared _StudentListNameforReasonForTraining As String = "ReasonForTraining"
    Shared _StudentListNameforCourseCaseType As String = STUDENTLIST_NAME_FOR_CourseCaseType
    Shared _StudentListNameforCompetency As String = STUDENTLIST_NAME_FOR_Competency
    Shared _StudentListNameforSkills As String = STUDENTLIST_NAME_FOR_Skills
    Shared _StudentListNameforEquipment As String = STUDENTLIST_NAME_FOR_EQUIPMENT
    Shared _StudentListNameforBadgeNo As String = STUDENTLIST_NAME_FOR_BADGENO
    Shared _StudentListNameforSupervisor As String = STUDENTLIST_NAME_FOR_SUPERVISOR
    Shared _StudentListNameforFTO As String = STUDENTLIST_NAME_FOR_FTO


    Shared _NameforCertificate As String = NAME_FOR_Certificate
    ''' <summary>
    ''' The plural key "Certificates" differs from the singular key "Certificate" by its last
    ''' letter, which is enough to keep the two Session entries apart.
    ''' </summary>
    Shared _NameforCertificatePlural As String = NAME_FOR_CertificatePlural

    ''' <summary>
    ''' Loads one company's label set for one login role into the current user's Session. Lookup
    ''' order is the row whose ThemeAssign matches the role, then the company's ThemeAssign = 'all'
    ''' row, then the built-in constants. The fallback works per row, not per column. When a role
    ''' row exists, a null column gets the built-in default, not the value from the 'all' row. Every
    ''' call sets every label except ReasonForTraining, so nothing from an earlier call survives. It
    ''' needs a live request with session state, because each value is written through
    ''' HttpContext.Current.Session. Every path that returns gives True; a failure ends the response
    ''' instead.
    ''' </summary>
    Public Shared Function AssignVariables(ByVal nCompanyId As Short, ByVal sLoginType As String) As Boolean
        ' Holds the ThemeAssign value that is sent to the database. Each branch of the If below
        ' sets it, so the empty start value is never queried.
        Dim sRealName As String = String.Empty
        Dim objConnection As Connection = New Connection
        ' Declared before the Try so the Finally block can reach it. It stays Nothing until the
        ' connection string has been read and the connection built.
        Dim objAdminConnection As SqlConnection = Nothing
        ' objCommand runs the role query and oCmd runs the company-wide 'all' query. Each command
        ' has its own parameter collection, so CompanyId has to be added to both.
        Dim objCommand As SqlCommand = Nothing
        Dim oCmd As SqlCommand = Nothing
        Dim sClientConnectionString As String = String.Empty
        Dim sCorrectCasedCourseCaseOld As String = String.Empty
        ' sReader serves the role query and sReader2 the 'all' query. The first is closed before
        ' the second is opened, so the two are never open together on the connection.
        Dim sReader As SqlDataReader = Nothing
        Dim sReader2 As SqlDataReader = Nothing
        ' Reused for both query texts. The second assignment happens only on the path where no
        ' role row was found.
        Dim sSQL As String = String.Empty

        ' Maps the role to the ThemeAssign spelling kept in tblTheme. "Dept" in any case becomes
        ' "Department", and "admin" in any case becomes "Administrator". Any other value passes
        ' through with its case unchanged, e.g. "Supervisor" stays "Supervisor". Whether that also
        ' matches a row spelled in a different case depends on the column's collation.
        If LCase(sLoginType) = LCase("Dept") Then
            sRealName = "Department"
        ElseIf LCase(sLoginType) = LCase("admin") Then
            sRealName = "Administrator"
        Else
            sRealName = sLoginType
        End If

        ' Both values travel as parameters and are never spliced into the SQL text. SELECT *
        ' returns every column, and the reads below pick columns by name, so column order in
        ' tblTheme does not matter and extra columns are ignored.
        sSQL = "SELECT * From tblTheme Where ThemeAssign = @RealName and CompanyId = @CompanyId"

        Try
            ' ConfigurationManager returns Nothing for an unknown name. A missing
            ' AdminDBConnectionString entry therefore makes the .ConnectionString access throw
            ' inside the Try, which leads to the Catch.
            sClientConnectionString = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
            ' Creating the SqlConnection does not connect. The network round trip, and any login
            ' failure, happen at Open below.
            objAdminConnection = New SqlConnection(sClientConnectionString)
            ' The command is bound to the connection here, but nothing is sent to the server until
            ' ExecuteReader runs.
            objCommand = New SqlCommand(sSQL, objAdminConnection)
            ' SqlClient matches the name "RealName" to @RealName in the query text. AddWithValue
            ' picks the SQL type from the .NET value, so the Short company id below goes as
            ' smallint.
            objCommand.Parameters.AddWithValue("RealName", sRealName)
            objCommand.Parameters.AddWithValue("CompanyId", nCompanyId)
            ' Opened only after both parameters are attached. The connection then stays open
            ' through both queries and is released in the Finally block.
            objAdminConnection.Open()
            ' ExecuteReader with no CommandBehavior leaves the connection open when the reader is
            ' closed. The 'all' fallback relies on this to run its second query without reopening.
            sReader = objCommand.ExecuteReader

            ' Only the first row is used. With no ORDER BY, the server decides which row wins when
            ' a company has duplicate rows for the same role.
            If sReader.Read Then

                ' Only a database null falls back to the built-in default. An empty string is not
                ' null, so it is stored and shown as an empty label.
                If IsDBNull(sReader("StudentListNameforStudents")) Then
                    ' Assigning the property runs its Set, which writes straight into the current
                    ' user's Session under the key "Student". This class keeps no copy of the
                    ' label between requests.
                    StudentListNameforStudents = STUDENTLIST_NAME_FOR_STUDENTS
                Else
                    ' The column value is an Object and is converted to String on assignment. A
                    ' non-null value of another type is stored as its string form.
                    StudentListNameforStudents = sReader("StudentListNameforStudents")
                End If

                ' Every block in this branch has the same shape: read the column once to test for
                ' DBNull, then again to copy it. For example, a role row with
                ' StudentListNameforPID = "Employee No" stores "Employee No" in Session("PID"),
                ' while a NULL there stores "PID".
                If IsDBNull(sReader("StudentListNameforPID")) Then
                    StudentListNameforPID = STUDENTLIST_NAME_FOR_PID
                Else
                    StudentListNameforPID = sReader("StudentListNameforPID")
                End If

                If IsDBNull(sReader("StudentListNameforStudentId")) Then
                    StudentListNameforStudentId = STUDENTLIST_NAME_FOR_STUDENTID
                Else
                    StudentListNameforStudentId = sReader("StudentListNameforStudentId")
                End If

                If IsDBNull(sReader("StudentListNameforJobTitle")) Then
                    StudentListNameforJobTitle = STUDENTLIST_NAME_FOR_JOBTITLE
                Else
                    StudentListNameforJobTitle = sReader("StudentListNameforJobTitle")
                End If

                If IsDBNull(sReader("StudentListNameforJobFamily")) Then
                    StudentListNameforJobFamily = STUDENTLIST_NAME_FOR_JOBFAMILY
                Else
                    StudentListNameforJobFamily = sReader("StudentListNameforJobFamily")
                End If

                If IsDBNull(sReader("StudentListNameforJobFunction")) Then
                    StudentListNameforJobFunction = STUDENTLIST_NAME_FOR_JOBFUNCTION
                Else
                    StudentListNameforJobFunction = sReader("StudentListNameforJobFunction")
                End If

                ' The column is StudentListNameforCEUContactHours, the Session key is "CEU Contact
                ' Hours" and the fallback text is "CEU Hours". A NULL here therefore leaves
                ' Session("CEU Contact Hours") = "CEU Hours".
                If IsDBNull(sReader("StudentListNameforCEUContactHours")) Then
                    StudentListNameforCEUContactHours = STUDENTLIST_NAME_FOR_CEUContactHours
                Else
                    StudentListNameforCEUContactHours = sReader("StudentListNameforCEUContactHours")
                End If

                ' Same split as the block above. A NULL stores "CEU Categories" under the key "CEU
                ' Credit Categories".
                If IsDBNull(sReader("StudentListNameforCEUCreditCategories")) Then
                    StudentListNameforCEUCreditCategories = STUDENTLIST_NAME_FOR_CEUCreditCategories
                Else
                    StudentListNameforCEUCreditCategories = sReader("StudentListNameforCEUCreditCategories")
                End If

                ' For example, StudentListNameforCurriculumCode = "Program Code" stores "Program
                ' Code" under the key "Curriculum Code". Later reads of
                ' StudentListNameforCurriculumCode return "Program Code", while the key stays
                ' "Curriculum Code".
                If IsDBNull(sReader("StudentListNameforCurriculumCode")) Then
                    StudentListNameforCurriculumCode = STUDENTLIST_NAME_FOR_CurriculumCode
                Else
                    StudentListNameforCurriculumCode = sReader("StudentListNameforCurriculumCode")
                End If

                If IsDBNull(sReader("StudentListNameforCourseCaseType")) Then
                    StudentListNameforCourseCaseType = STUDENTLIST_NAME_FOR_CourseCaseType
                Else
                    StudentListNameforCourseCaseType = sReader("StudentListNameforCourseCaseType")
                End If

                ' For example, say a role row has only StudentListNameforCompetency as NULL, and
                ' the company's 'all' row says "Capability" there. The result is still
                ' "Competency", because the 'all' row is never read once a role row exists.
                If IsDBNull(sReader("StudentListNameforCompetency")) Then
                    StudentListNameforCompetency = STUDENTLIST_NAME_FOR_Competency
                Else
                    StudentListNameforCompetency = sReader("StudentListNameforCompetency")
                End If

                If IsDBNull(sReader("StudentListNameforSkills")) Then
                    StudentListNameforSkills = STUDENTLIST_NAME_FOR_Skills
                Else
                    StudentListNameforSkills = sReader("StudentListNameforSkills")
                End If

                If IsDBNull(sReader("StudentListNameforEquipment")) Then
                    StudentListNameforEquipment = STUDENTLIST_NAME_FOR_EQUIPMENT
                Else
                    StudentListNameforEquipment = sReader("StudentListNameforEquipment")
                End If

                ' A row that sets this column to an empty string stores "" under "Badge No". The
                ' Get then returns String.Empty, which looks the same as a label that was never
                ' loaded.
                If IsDBNull(sReader("StudentListNameforBadgeNo")) Then
                    StudentListNameforBadgeNo = STUDENTLIST_NAME_FOR_BADGENO
                Else
                    StudentListNameforBadgeNo = sReader("StudentListNameforBadgeNo")
                End If

                If IsDBNull(sReader("StudentListNameforSupervisor")) Then
                    StudentListNameforSupervisor = STUDENTLIST_NAME_FOR_SUPERVISOR
                Else
                    StudentListNameforSupervisor = sReader("StudentListNameforSupervisor")
                End If

                If IsDBNull(sReader("StudentListNameforFTO")) Then
                    StudentListNameforFTO = STUDENTLIST_NAME_FOR_FTO
                Else
                    StudentListNameforFTO = sReader("StudentListNameforFTO")
                End If

                ' These two columns drop the StudentListName prefix. The reader indexer needs the
                ' exact column name, and a name that tblTheme lacks throws
                ' IndexOutOfRangeException, which sends the whole call to the Catch.
                If IsDBNull(sReader("NameforCertificate")) Then
                    NameforCertificate = NAME_FOR_Certificate
                Else
                    NameforCertificate = sReader("NameforCertificate")
                End If

                ' The plural is loaded independently of the singular. A row with
                ' NameforCertificate "License" and a NULL NameforCertificatePlural yields
                ' "License" and "Certificates", not a derived "Licenses".
                If IsDBNull(sReader("NameforCertificatePlural")) Then
                    NameforCertificatePlural = NAME_FOR_CertificatePlural
                Else
                    NameforCertificatePlural = sReader("NameforCertificatePlural")
                End If

                ' Closing the reader here ends the role path. The connection is left for the
                ' Finally block to close.
                sReader.Close()

            Else
                ' The reader must be closed before the next command runs on the same connection.
                ' Without multiple active result sets, SqlClient allows only one open reader per
                ' connection and throws otherwise.
                sReader.Close()

                ' 'all' is the company-wide row. It is consulted only when the company has no row
                ' at all for this role.
                sSQL = "SELECT * From tblTheme Where ThemeAssign = 'all' and CompanyId = @CompanyId"

                ' Reuses objAdminConnection, which is still open, so this query needs no second
                ' Open and no second connection-string lookup.
                oCmd = New SqlCommand(sSQL, objAdminConnection)
                ' Only CompanyId is bound, because 'all' is written into the SQL text. The role
                ' mapped above plays no part in this lookup.
                oCmd.Parameters.AddWithValue("CompanyId", nCompanyId)
                sReader2 = oCmd.ExecuteReader

                ' When this row exists, each column falls back to the built-in text on its own,
                ' exactly as in the role block. The two blocks must stay identical column for
                ' column.
                If sReader2.Read Then

                    ' A label added to this class must appear in six load blocks: the role, 'all'
                    ' and reset blocks of both AssignVariables and AssignVariablesV2. It also
                    ' needs its constant, key field and property. A label left out of any one
                    ' block keeps, on that path, whatever an earlier call stored in Session.
                    If IsDBNull(sReader2("StudentListNameforStudents")) Then
                        StudentListNameforStudents = STUDENTLIST_NAME_FOR_STUDENTS
                    Else
                        StudentListNameforStudents = sReader2("StudentListNameforStudents")
                    End If

                    If IsDBNull(sReader2("StudentListNameforPID")) Then
                        StudentListNameforPID = STUDENTLIST_NAME_FOR_PID
                    Else
                        StudentListNameforPID = sReader2("StudentListNameforPID")
                    End If

                    If IsDBNull(sReader2("StudentListNameforStudentId")) Then
                        StudentListNameforStudentId = STUDENTLIST_NAME_FOR_STUDENTID
                    Else
                        StudentListNameforStudentId = sReader2("StudentListNameforStudentId")
                    End If

                    If IsDBNull(sReader2("StudentListNameforJobTitle")) Then
                        StudentListNameforJobTitle = STUDENTLIST_NAME_FOR_JOBTITLE
                    Else
                        StudentListNameforJobTitle = sReader2("StudentListNameforJobTitle")
                    End If

                    If IsDBNull(sReader2("StudentListNameforJobFamily")) Then
                        StudentListNameforJobFamily = STUDENTLIST_NAME_FOR_JOBFAMILY
                    Else
                        StudentListNameforJobFamily = sReader2("StudentListNameforJobFamily")
                    End If

                    If IsDBNull(sReader2("StudentListNameforJobFunction")) Then
                        StudentListNameforJobFunction = STUDENTLIST_NAME_FOR_JOBFUNCTION
                    Else
                        StudentListNameforJobFunction = sReader2("StudentListNameforJobFunction")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCEUContactHours")) Then
                        StudentListNameforCEUContactHours = STUDENTLIST_NAME_FOR_CEUContactHours
                    Else
                        StudentListNameforCEUContactHours = sReader2("StudentListNameforCEUContactHours")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCEUCreditCategories")) Then
                        StudentListNameforCEUCreditCategories = STUDENTLIST_NAME_FOR_CEUCreditCategories
                    Else
                        StudentListNameforCEUCreditCategories = sReader2("StudentListNameforCEUCreditCategories")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCurriculumCode")) Then
                        StudentListNameforCurriculumCode = STUDENTLIST_NAME_FOR_CurriculumCode
                    Else
                        StudentListNameforCurriculumCode = sReader2("StudentListNameforCurriculumCode")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCourseCaseType")) Then
                        StudentListNameforCourseCaseType = STUDENTLIST_NAME_FOR_CourseCaseType
                    Else
                        StudentListNameforCourseCaseType = sReader2("StudentListNameforCourseCaseType")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCompetency")) Then
                        StudentListNameforCompetency = STUDENTLIST_NAME_FOR_Competency
                    Else
                        StudentListNameforCompetency = sReader2("StudentListNameforCompetency")
                    End If

                    If IsDBNull(sReader2("StudentListNameforSkills")) Then
                        StudentListNameforSkills = STUDENTLIST_NAME_FOR_Skills
                    Else
                        StudentListNameforSkills = sReader2("StudentListNameforSkills")
                    End If

                    If IsDBNull(sReader2("StudentListNameforEquipment")) Then
                        StudentListNameforEquipment = STUDENTLIST_NAME_FOR_EQUIPMENT
                    Else
                        StudentListNameforEquipment = sReader2("StudentListNameforEquipment")
                    End If

                    If IsDBNull(sReader2("StudentListNameforBadgeNo")) Then
                        StudentListNameforBadgeNo = STUDENTLIST_NAME_FOR_BADGENO
                    Else
                        StudentListNameforBadgeNo = sReader2("StudentListNameforBadgeNo")
                    End If

                    If IsDBNull(sReader2("StudentListNameforSupervisor")) Then
                        StudentListNameforSupervisor = STUDENTLIST_NAME_FOR_SUPERVISOR
                    Else
                        StudentListNameforSupervisor = sReader2("StudentListNameforSupervisor")
                    End If

                    ' sReader2 has the same columns as sReader, because both queries select every
                    ' column of tblTheme. The same column names therefore work here.
                    If IsDBNull(sReader2("StudentListNameforFTO")) Then
                        StudentListNameforFTO = STUDENTLIST_NAME_FOR_FTO
                    Else
                        StudentListNameforFTO = sReader2("StudentListNameforFTO")
                    End If

                    If IsDBNull(sReader2("NameforCertificate")) Then
                        NameforCertificate = NAME_FOR_Certificate
                    Else
                        NameforCertificate = sReader2("NameforCertificate")
                    End If

                    If IsDBNull(sReader2("NameforCertificatePlural")) Then
                        NameforCertificatePlural = NAME_FOR_CertificatePlural
                    Else
                        NameforCertificatePlural = sReader2("NameforCertificatePlural")
                    End If

                Else
                    ' With neither a role row nor an 'all' row, every label is reset to its
                    ' built-in default. A user switching company or role in the same session does
                    ' not keep the earlier labels.
                    StudentListNameforStudents = STUDENTLIST_NAME_FOR_STUDENTS
                    StudentListNameforPID = STUDENTLIST_NAME_FOR_PID
                    StudentListNameforStudentId = STUDENTLIST_NAME_FOR_STUDENTID
                    StudentListNameforJobTitle = STUDENTLIST_NAME_FOR_JOBTITLE
                    StudentListNameforJobFamily = STUDENTLIST_NAME_FOR_JOBFAMILY
                    StudentListNameforJobFunction = STUDENTLIST_NAME_FOR_JOBFUNCTION
                    ' The CEU labels reset to "CEU Hours" and "CEU Categories", stored under the
                    ' keys "CEU Contact Hours" and "CEU Credit Categories".
                    StudentListNameforCEUContactHours = STUDENTLIST_NAME_FOR_CEUContactHours
                    StudentListNameforCEUCreditCategories = STUDENTLIST_NAME_FOR_CEUCreditCategories
                    StudentListNameforCurriculumCode = STUDENTLIST_NAME_FOR_CurriculumCode
                    StudentListNameforCourseCaseType = STUDENTLIST_NAME_FOR_CourseCaseType
                    StudentListNameforCompetency = STUDENTLIST_NAME_FOR_Competency
                    StudentListNameforSkills = STUDENTLIST_NAME_FOR_Skills
                    StudentListNameforEquipment = STUDENTLIST_NAME_FOR_EQUIPMENT
                    StudentListNameforBadgeNo = STUDENTLIST_NAME_FOR_BADGENO
                    StudentListNameforSupervisor = STUDENTLIST_NAME_FOR_SUPERVISOR
                    StudentListNameforFTO = STUDENTLIST_NAME_FOR_FTO

                    ' The certificate labels are reset along with the rest, so on this path the
                    ' singular and plural both come from the built-in constants.
                    NameforCertificate = NAME_FOR_Certificate
                    NameforCertificatePlural = NAME_FOR_CertificatePlural
                End If

            End If

        Catch ex As Exception

            ' Any failure in the Try block lands here, including a column that tblTheme lacks,
            ' since the reads above name each column. Response.End stops the request by throwing,
            ' so the Finally block still runs but the Return below is not reached.
            System.Diagnostics.Trace.TraceError("The tblTheme does not exist, or has not been set up correctly." & "<BR><BR>" & ex.ToString)
            ' Response.End sends whatever output is already buffered and then stops the page.
            ' Caller code after AssignVariables does not run for this request. The error text goes
            ' only to the configured trace listeners.
            HttpContext.Current.Response.End()
        Finally
            ' This also runs on the early exit through Response.End, so the connection is closed
            ' on every path that opened it.
            objAdminConnection.Close()
        End Try

        ' Reaching this line means one of the three sources filled all the loaded labels. The True
        ' does not say which source, so callers cannot tell a themed row from the built-in
        ' defaults.
        Return True

    End Function

    ''' <summary>
    ''' Same lookup and fallback order as AssignVariables, with the company id taken as a string.
    ''' The same sCompanyId filters both the role query and the 'all' query. AddWithValue sends a
    ''' String as nvarchar, so the server converts between it and the CompanyId column type when
    ''' comparing.
    ''' </summary>
    Public Shared Function AssignVariablesV2(ByVal sCompanyId As String, ByVal sLoginType As String) As Boolean
        ' These locals mirror AssignVariables one for one. Only the type of the company id
        ' parameter differs.
        Dim sRealName As String = String.Empty
        Dim objConnection As Connection = New Connection
        Dim objAdminConnection As SqlConnection = Nothing
        Dim objCommand As SqlCommand = Nothing
        Dim oCmd As SqlCommand = Nothing
        Dim sClientConnectionString As String = String.Empty
        Dim sCorrectCasedCourseCaseOld As String = String.Empty
        Dim sReader As SqlDataReader = Nothing
        Dim sReader2 As SqlDataReader = Nothing
        Dim sSQL As String = String.Empty

        ' Same role mapping as AssignVariables: "Dept" and "admin", in any case, become
        ' "Department" and "Administrator", and anything else passes through unchanged.
        If LCase(sLoginType) = LCase("Dept") Then
            sRealName = "Department"
        ElseIf LCase(sLoginType) = LCase("admin") Then
            sRealName = "Administrator"
        Else
            sRealName = sLoginType
        End If

        sSQL = "SELECT * From tblTheme Where ThemeAssign = @RealName and CompanyId = @CompanyId"

        Try
            ' Reads the same AdminDBConnectionString entry as AssignVariables, so both methods
            ' query the same tblTheme.
            sClientConnectionString = ConfigurationManager.ConnectionStrings("AdminDBConnectionString").ConnectionString
            objAdminConnection = New SqlConnection(sClientConnectionString)
            objCommand = New SqlCommand(sSQL, objAdminConnection)
            objCommand.Parameters.AddWithValue("RealName", sRealName)
            ' The string is sent as is. If CompanyId is an int column, "12" and " 12" both compare
            ' equal to 12 after conversion, and an empty string converts to 0. A non-numeric value
            ' such as "abc" makes the conversion fail, and the error lands in the Catch.
            objCommand.Parameters.AddWithValue("CompanyId", sCompanyId)
            objAdminConnection.Open()
            sReader = objCommand.ExecuteReader

            ' From here on, the role branch, the 'all' branch and the reset branch match
            ' AssignVariables column for column.
            If sReader.Read Then

                If IsDBNull(sReader("StudentListNameforStudents")) Then
                    StudentListNameforStudents = STUDENTLIST_NAME_FOR_STUDENTS
                Else
                    StudentListNameforStudents = sReader("StudentListNameforStudents")
                End If

                If IsDBNull(sReader("StudentListNameforPID")) Then
                    StudentListNameforPID = STUDENTLIST_NAME_FOR_PID
                Else
                    StudentListNameforPID = sReader("StudentListNameforPID")
                End If

                If IsDBNull(sReader("StudentListNameforStudentId")) Then
                    StudentListNameforStudentId = STUDENTLIST_NAME_FOR_STUDENTID
                Else
                    StudentListNameforStudentId = sReader("StudentListNameforStudentId")
                End If

                If IsDBNull(sReader("StudentListNameforJobTitle")) Then
                    StudentListNameforJobTitle = STUDENTLIST_NAME_FOR_JOBTITLE
                Else
                    StudentListNameforJobTitle = sReader("StudentListNameforJobTitle")
                End If

                If IsDBNull(sReader("StudentListNameforJobFamily")) Then
                    StudentListNameforJobFamily = STUDENTLIST_NAME_FOR_JOBFAMILY
                Else
                    StudentListNameforJobFamily = sReader("StudentListNameforJobFamily")
                End If

                If IsDBNull(sReader("StudentListNameforJobFunction")) Then
                    StudentListNameforJobFunction = STUDENTLIST_NAME_FOR_JOBFUNCTION
                Else
                    StudentListNameforJobFunction = sReader("StudentListNameforJobFunction")
                End If

                If IsDBNull(sReader("StudentListNameforCEUContactHours")) Then
                    StudentListNameforCEUContactHours = STUDENTLIST_NAME_FOR_CEUContactHours
                Else
                    StudentListNameforCEUContactHours = sReader("StudentListNameforCEUContactHours")
                End If

                If IsDBNull(sReader("StudentListNameforCEUCreditCategories")) Then
                    StudentListNameforCEUCreditCategories = STUDENTLIST_NAME_FOR_CEUCreditCategories
                Else
                    StudentListNameforCEUCreditCategories = sReader("StudentListNameforCEUCreditCategories")
                End If

                If IsDBNull(sReader("StudentListNameforCurriculumCode")) Then
                    StudentListNameforCurriculumCode = STUDENTLIST_NAME_FOR_CurriculumCode
                Else
                    StudentListNameforCurriculumCode = sReader("StudentListNameforCurriculumCode")
                End If

                If IsDBNull(sReader("StudentListNameforCourseCaseType")) Then
                    StudentListNameforCourseCaseType = STUDENTLIST_NAME_FOR_CourseCaseType
                Else
                    StudentListNameforCourseCaseType = sReader("StudentListNameforCourseCaseType")
                End If

                If IsDBNull(sReader("StudentListNameforCompetency")) Then
                    StudentListNameforCompetency = STUDENTLIST_NAME_FOR_Competency
                Else
                    StudentListNameforCompetency = sReader("StudentListNameforCompetency")
                End If

                If IsDBNull(sReader("StudentListNameforSkills")) Then
                    StudentListNameforSkills = STUDENTLIST_NAME_FOR_Skills
                Else
                    StudentListNameforSkills = sReader("StudentListNameforSkills")
                End If

                If IsDBNull(sReader("StudentListNameforEquipment")) Then
                    StudentListNameforEquipment = STUDENTLIST_NAME_FOR_EQUIPMENT
                Else
                    StudentListNameforEquipment = sReader("StudentListNameforEquipment")
                End If

                If IsDBNull(sReader("StudentListNameforBadgeNo")) Then
                    StudentListNameforBadgeNo = STUDENTLIST_NAME_FOR_BADGENO
                Else
                    StudentListNameforBadgeNo = sReader("StudentListNameforBadgeNo")
                End If

                If IsDBNull(sReader("StudentListNameforSupervisor")) Then
                    StudentListNameforSupervisor = STUDENTLIST_NAME_FOR_SUPERVISOR
                Else
                    StudentListNameforSupervisor = sReader("StudentListNameforSupervisor")
                End If

                If IsDBNull(sReader("StudentListNameforFTO")) Then
                    StudentListNameforFTO = STUDENTLIST_NAME_FOR_FTO
                Else
                    StudentListNameforFTO = sReader("StudentListNameforFTO")
                End If

                If IsDBNull(sReader("NameforCertificate")) Then
                    NameforCertificate = NAME_FOR_Certificate
                Else
                    NameforCertificate = sReader("NameforCertificate")
                End If

                If IsDBNull(sReader("NameforCertificatePlural")) Then
                    NameforCertificatePlural = NAME_FOR_CertificatePlural
                Else
                    NameforCertificatePlural = sReader("NameforCertificatePlural")
                End If

                sReader.Close()

            Else
                sReader.Close()

                sSQL = "SELECT * From tblTheme Where ThemeAssign = 'all' and CompanyId = @CompanyId"

                oCmd = New SqlCommand(sSQL, objAdminConnection)
                ' The same sCompanyId string is bound again, so the role lookup and the 'all'
                ' lookup always filter on one company.
                oCmd.Parameters.AddWithValue("CompanyId", sCompanyId)
                sReader2 = oCmd.ExecuteReader

                If sReader2.Read Then

                    If IsDBNull(sReader2("StudentListNameforStudents")) Then
                        StudentListNameforStudents = STUDENTLIST_NAME_FOR_STUDENTS
                    Else
                        StudentListNameforStudents = sReader2("StudentListNameforStudents")
                    End If

                    If IsDBNull(sReader2("StudentListNameforPID")) Then
                        StudentListNameforPID = STUDENTLIST_NAME_FOR_PID
                    Else
                        StudentListNameforPID = sReader2("StudentListNameforPID")
                    End If

                    If IsDBNull(sReader2("StudentListNameforStudentId")) Then
                        StudentListNameforStudentId = STUDENTLIST_NAME_FOR_STUDENTID
                    Else
                        StudentListNameforStudentId = sReader2("StudentListNameforStudentId")
                    End If

                    If IsDBNull(sReader2("StudentListNameforJobTitle")) Then
                        StudentListNameforJobTitle = STUDENTLIST_NAME_FOR_JOBTITLE
                    Else
                        StudentListNameforJobTitle = sReader2("StudentListNameforJobTitle")
                    End If

                    If IsDBNull(sReader2("StudentListNameforJobFamily")) Then
                        StudentListNameforJobFamily = STUDENTLIST_NAME_FOR_JOBFAMILY
                    Else
                        StudentListNameforJobFamily = sReader2("StudentListNameforJobFamily")
                    End If

                    If IsDBNull(sReader2("StudentListNameforJobFunction")) Then
                        StudentListNameforJobFunction = STUDENTLIST_NAME_FOR_JOBFUNCTION
                    Else
                        StudentListNameforJobFunction = sReader2("StudentListNameforJobFunction")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCEUContactHours")) Then
                        StudentListNameforCEUContactHours = STUDENTLIST_NAME_FOR_CEUContactHours
                    Else
                        StudentListNameforCEUContactHours = sReader2("StudentListNameforCEUContactHours")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCEUCreditCategories")) Then
                        StudentListNameforCEUCreditCategories = STUDENTLIST_NAME_FOR_CEUCreditCategories
                    Else
                        StudentListNameforCEUCreditCategories = sReader2("StudentListNameforCEUCreditCategories")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCurriculumCode")) Then
                        StudentListNameforCurriculumCode = STUDENTLIST_NAME_FOR_CurriculumCode
                    Else
                        StudentListNameforCurriculumCode = sReader2("StudentListNameforCurriculumCode")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCourseCaseType")) Then
                        StudentListNameforCourseCaseType = STUDENTLIST_NAME_FOR_CourseCaseType
                    Else
                        StudentListNameforCourseCaseType = sReader2("StudentListNameforCourseCaseType")
                    End If

                    If IsDBNull(sReader2("StudentListNameforCompetency")) Then
                        StudentListNameforCompetency = STUDENTLIST_NAME_FOR_Competency
                    Else
                        StudentListNameforCompetency = sReader2("StudentListNameforCompetency")
                    End If

                    If IsDBNull(sReader2("StudentListNameforSkills")) Then
                        StudentListNameforSkills = STUDENTLIST_NAME_FOR_Skills
                    Else
                        StudentListNameforSkills = sReader2("StudentListNameforSkills")
                    End If

                    If IsDBNull(sReader2("StudentListNameforEquipment")) Then
                        StudentListNameforEquipment = STUDENTLIST_NAME_FOR_EQUIPMENT
                    Else
                        StudentListNameforEquipment = sReader2("StudentListNameforEquipment")
                    End If

                    If IsDBNull(sReader2("StudentListNameforBadgeNo")) Then
                        StudentListNameforBadgeNo = STUDENTLIST_NAME_FOR_BADGENO
                    Else
                        StudentListNameforBadgeNo = sReader2("StudentListNameforBadgeNo")
                    End If

                    If IsDBNull(sReader2("StudentListNameforSupervisor")) Then
                        StudentListNameforSupervisor = STUDENTLIST_NAME_FOR_SUPERVISOR
                    Else
                        StudentListNameforSupervisor = sReader2("StudentListNameforSupervisor")
                    End If

                    If IsDBNull(sReader2("StudentListNameforFTO")) Then
                        StudentListNameforFTO = STUDENTLIST_NAME_FOR_FTO
                    Else
                        StudentListNameforFTO = sReader2("StudentListNameforFTO")
                    End If

                    If IsDBNull(sReader2("NameforCertificate")) Then
                        NameforCertificate = NAME_FOR_Certificate
                    Else
                        NameforCertificate = sReader2("NameforCertificate")
                    End If

                    If IsDBNull(sReader2("NameforCertificatePlural")) Then
                        NameforCertificatePlural = NAME_FOR_CertificatePlural
                    Else
                        NameforCertificatePlural = sReader2("NameforCertificatePlural")
                    End If

                Else
                    StudentListNameforStudents = STUDENTLIST_NAME_FOR_STUDENTS
                    StudentListNameforPID = STUDENTLIST_NAME_FOR_PID
                    StudentListNameforStudentId = STUDENTLIST_NAME_FOR_STUDENTID
                    StudentListNameforJobTitle = STUDENTLIST_NAME_FOR_JOBTITLE
                    StudentListNameforJobFamily = STUDENTLIST_NAME_FOR_JOBFAMILY
                    StudentListNameforJobFunction = STUDENTLIST_NAME_FOR_JOBFUNCTION
                    StudentListNameforCEUContactHours = STUDENTLIST_NAME_FOR_CEUContactHours
                    StudentListNameforCEUCreditCategories = STUDENTLIST_NAME_FOR_CEUCreditCategories
                    StudentListNameforCurriculumCode = STUDENTLIST_NAME_FOR_CurriculumCode
                    StudentListNameforCourseCaseType = STUDENTLIST_NAME_FOR_CourseCaseType
                    StudentListNameforCompetency = STUDENTLIST_NAME_FOR_Competency
                    StudentListNameforSkills = STUDENTLIST_NAME_FOR_Skills
                    StudentListNameforEquipment = STUDENTLIST_NAME_FOR_EQUIPMENT
                    StudentListNameforBadgeNo = STUDENTLIST_NAME_FOR_BADGENO
                    StudentListNameforSupervisor = STUDENTLIST_NAME_FOR_SUPERVISOR
                    StudentListNameforFTO = STUDENTLIST_NAME_FOR_FTO

                    NameforCertificate = NAME_FOR_Certificate
                    NameforCertificatePlural = NAME_FOR_CertificatePlural
                End If

                ' sReader2 is closed here after either outcome of the 'all' lookup, before the
                ' Finally block closes the connection.
                sReader2.Close()
            End If

        Catch ex As Exception

            System.Diagnostics.Trace.TraceError("The tblTheme does not exist, or has not been set up correctly." & "<BR><BR>" & ex.ToString)
            HttpContext.Current.Response.End()
        Finally
            objAdminConnection.Close()
        End Try

        ' As in AssignVariables, True is the only value ever returned.
        Return True

    End Function

    ''' <summary>
    ''' Every label property follows this pattern. It reads and writes the current user's Session
    ''' under the key held in the matching shared field. A missing entry, or one set to Nothing,
    ''' reads back as an empty string, not the built-in default. Pages that read labels before
    ''' AssignVariables has run therefore get blanks.
    ''' </summary>
    Public Shared Property StudentListNameforStudents() As String
        Get
            ' HttpContext.Current and its Session must both exist. Outside a request, or on a page
            ' with session state disabled, this line throws.
            If HttpContext.Current.Session(_StudentListNameforStudents) Is Nothing Then
                ' Returning String.Empty instead of the constant means a missing Session entry
                ' shows as a blank label. For example, after the session expires, labels stay
                ' blank until one of the load methods runs again.
                Return String.Empty
            Else
                ' A Session value is typed Object, so ToString is what turns it back into text for
                ' the String return type.
                Return HttpContext.Current.Session(_StudentListNameforStudents).ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' Stores the value as given. Nothing and "" both read back as String.Empty, while any
            ' other text, including spaces only, reads back unchanged.
            HttpContext.Current.Session(_StudentListNameforStudents) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "PID", loaded from column StudentListNameforPID, with default text "PID".
    ''' </summary>
    Public Shared Property StudentListNameforPID() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforPID) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforPID).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforPID) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Student Id". The space and suffix keep it apart from the "Student" key used by
    ''' StudentListNameforStudents.
    ''' </summary>
    Public Shared Property StudentListNameforStudentId() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforStudentId) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforStudentId).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforStudentId) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Job Title", loaded from column StudentListNameforJobTitle, with default text
    ''' "Job Title".
    ''' </summary>
    Public Shared Property StudentListNameforJobTitle() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforJobTitle) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforJobTitle).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforJobTitle) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Job Family", loaded from column StudentListNameforJobFamily, with default text
    ''' "Job Family".
    ''' </summary>
    Public Shared Property StudentListNameforJobFamily() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforJobFamily) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforJobFamily).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforJobFamily) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Job Function", loaded from column StudentListNameforJobFunction, with default
    ''' text "Job Function".
    ''' </summary>
    Public Shared Property StudentListNameforJobFunction() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforJobFunction) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforJobFunction).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforJobFunction) = value
        End Set
    End Property

    ''' <summary>
    ''' The key is "CEU Contact Hours" while the default text is "CEU Hours". A Get after a reset
    ''' returns "CEU Hours", read from that longer key.
    ''' </summary>
    Public Shared Property StudentListNameforCEUContactHours() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforCEUContactHours) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforCEUContactHours).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforCEUContactHours) = value
        End Set
    End Property

    ''' <summary>
    ''' The key is "CEU Credit Categories" and the default text is "CEU Categories". Like the
    ''' property above, its key is not its default label.
    ''' </summary>
    Public Shared Property StudentListNameforCEUCreditCategories() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforCEUCreditCategories) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforCEUCreditCategories).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforCEUCreditCategories) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Curriculum Code", loaded from column StudentListNameforCurriculumCode.
    ''' </summary>
    Public Shared Property StudentListNameforCurriculumCode() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforCurriculumCode) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforCurriculumCode).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforCurriculumCode) = value
        End Set
    End Property

    ''' <summary>
    ''' Neither load method touches this property. A value set here under "ReasonForTraining"
    ''' survives later AssignVariables calls, such as a company switch, and lasts until the session
    ''' ends or the value is set again.
    ''' </summary>
    Public Shared Property StudentListNameforReasonForTraining() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforReasonForTraining) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforReasonForTraining).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforReasonForTraining) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Course Case Type", loaded from column StudentListNameforCourseCaseType.
    ''' </summary>
    Public Shared Property StudentListNameforCourseCaseType() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforCourseCaseType) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforCourseCaseType).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforCourseCaseType) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Competency", loaded from column StudentListNameforCompetency.
    ''' </summary>
    Public Shared Property StudentListNameforCompetency() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforCompetency) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforCompetency).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforCompetency) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Skills", loaded from column StudentListNameforSkills.
    ''' </summary>
    Public Shared Property StudentListNameforSkills() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforSkills) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforSkills).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforSkills) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Equipment", loaded from column StudentListNameforEquipment.
    ''' </summary>
    Public Shared Property StudentListNameforEquipment() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforEquipment) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforEquipment).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforEquipment) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Badge No", loaded from column StudentListNameforBadgeNo. An empty column value
    ''' reads back as a blank label.
    ''' </summary>
    Public Shared Property StudentListNameforBadgeNo() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforBadgeNo) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforBadgeNo).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforBadgeNo) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Supervisor", loaded from column StudentListNameforSupervisor.
    ''' </summary>
    Public Shared Property StudentListNameforSupervisor() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforSupervisor) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforSupervisor).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforSupervisor) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "FTO", loaded from column StudentListNameforFTO, with default text "FTO".
    ''' </summary>
    Public Shared Property StudentListNameforFTO() As String
        Get
            If HttpContext.Current.Session(_StudentListNameforFTO) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_StudentListNameforFTO).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_StudentListNameforFTO) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Certificate", loaded from column NameforCertificate, which has no
    ''' StudentListName prefix.
    ''' </summary>
    Public Shared Property NameforCertificate() As String
        Get
            If HttpContext.Current.Session(_NameforCertificate) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_NameforCertificate).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_NameforCertificate) = value
        End Set
    End Property

    ''' <summary>
    ''' Session key "Certificates", loaded from column NameforCertificatePlural. It is set
    ''' independently of the singular label above.
    ''' </summary>
    Public Shared Property NameforCertificatePlural() As String
        Get
            If HttpContext.Current.Session(_NameforCertificatePlural) Is Nothing Then
                Return String.Empty
            Else
                Return HttpContext.Current.Session(_NameforCertificatePlural).ToString()
            End If
        End Get
        Set(ByVal value As String)
            HttpContext.Current.Session(_NameforCertificatePlural) = value
        End Set
    End Property

End Class
