' Jobs of the database library (005, BRIROTECDatabaseLib) as the launcher calls them: Database and
' Update on databases laid out from the shipped NEWDB.zip / DEMODB.zip, and a 2.74 one made from the
' new database by 005_part/data/downgrade274.sql.
Public Class LibraryTests

    ''' <summary>
    ''' The workgroup file in the install folder, shared by every database these tests open.
    ''' </summary>
    Private Shared ReadOnly SystemDB As String = IO.Path.Combine(BinPath, "Project Tracker Pro.mdw")

    ''' <summary>A database folder extracted from NEWDB.zip (or DEMODB.zip), opened as the launcher does.</summary>
    Private Shared Function NewDatabase(Optional demo As Boolean = False) As Database
        ' The 3.00 step logs on to the workgroup file beside the program, which the install step lays there.
        If Not IO.File.Exists(SystemDB) Then IO.File.WriteAllBytes(SystemDB, New Byte() {})
        ' Each database gets its own temp folder, so tests never share a backend or its Backups.
        Dim folder As String = NewTempFolder()
        Dim db As New Database
        If demo Then db.ExtractDemoDatabase(Nothing, folder) Else db.ExtractNewDatabase(Nothing, folder)
        ' Extraction only lays out the folder; the Database object is pointed at the backend and
        ' workgroup file afterwards, before any query.
        db.BackendDB = IO.Path.Combine(folder, "Backend.mdb")
        db.SystemDB = SystemDB
        Return db
    End Function

    ''' <summary>A connection of the library's Jet engine on the database.</summary>
    Private Shared Function Connect(db As Database) As IDbConnection
        ' The same OleDb type as the launcher uses, with the Jet provider, data source and system
        ' database spelled out here.
        Dim type As Type = GetType(Database).Assembly.GetType("System.Data.OleDb.OleDbConnection", True)
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db.BackendDB & ";Jet OLEDB:System database=" & db.SystemDB
        Return CType(Activator.CreateInstance(type, connectionString), IDbConnection)
    End Function

    ''' <summary>
    ''' Opens a connection, runs the query and returns the first column of its first row, disposing
    ''' the command and then the connection.
    ''' </summary>
    Private Shared Function Scalar(db As Database, sql As String) As Object
        Using conn As IDbConnection = Connect(db)
            conn.Open()
            Using cmd As IDbCommand = conn.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Shared Sub Execute(db As Database, sql As String)
        Using conn As IDbConnection = Connect(db)
            conn.Open()
            Using cmd As IDbCommand = conn.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A database at version 2.74: a new (or demo) one with what the steps 2.75 to 3.50 add taken out.</summary>
    Private Shared Function OldDatabase(Optional demo As Boolean = False) As Database
        Dim db As Database = NewDatabase(demo)
        ' The script sits two folders above the install folder. Each non-blank line is one
        ' statement, with its trailing semicolon trimmed before it runs.
        Dim script As String = IO.Path.Combine(BinPath, "..", "..", "005_part", "data", "downgrade274.sql")
        For Each line As String In IO.File.ReadAllLines(script)
            ' Comment lines are recognised only by a "--" at the very start; a line indented
            ' before "--" is sent as SQL.
            If line.Trim.Length > 0 AndAlso Not line.StartsWith("--") Then Execute(db, line.TrimEnd(";"c))
        Next
        Using conn As IDbConnection = Connect(db)
            ' The version is stamped only after the downgrade statements, so IsCurrent and Update
            ' see 2.74.
            PTPADO.DatabaseVersion(conn) = "2.74"
        End Using
        Return db
    End Function

    ''' <summary>Runs action while a timer closes any message box it shows (the code reports with MessageBox).</summary>
    Private Shared Sub ClosingMessageBoxes(action As Action)
        ' Every 200 ms, every open form is closed, message boxes included, so the library's
        ' MessageBox calls cannot block the test.
        Using timer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' The ToList copy is needed because closing a form changes
                                       ' OpenForms during the loop.
                                       For Each f As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                           f.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
    End Sub

    Private Shared Function Columns(db As Database, table As String) As List(Of String)
        Using conn As IDbConnection = Connect(db)
            conn.Open()
            Using cmd As IDbCommand = conn.CreateCommand()
                ' WHERE 1=0 returns no rows, but the reader still exposes the table's column
                ' names.
                cmd.CommandText = "SELECT * FROM [" & table & "] WHERE 1=0"
                Using reader As IDataReader = cmd.ExecuteReader()
                    Return Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader.GetName(i)).ToList()
                End Using
            End Using
        End Using
    End Function

    <Fact>
    Public Sub DatabaseVersionAndIsCurrentOnNewAndOlderDatabase()
        Dim current As Database = NewDatabase()
        Assert.Equal("3.50", current.DatabaseVersion)
        Assert.True(current.IsCurrent)
        Dim old As Database = OldDatabase()
        Assert.Equal("2.74", old.DatabaseVersion)
        Assert.False(old.IsCurrent)
    End Sub

    <Fact>
    Public Sub UpdateBringsA274DatabaseTo350ThroughEveryStep()
        ' A demo database is downgraded because it has project data for the steps to convert, such
        ' as project 1's site condition.
        Dim db As Database = OldDatabase(demo:=True)
        Dim folder As String = IO.Path.GetDirectoryName(db.BackendDB)
        BRIROTECRegistry.BackendPath = folder
        Dim progress As New List(Of String)
        ' Every step reports progress text starting with "Version x.yy", which the loop below
        ' checks for each of the 17 steps.
        AddHandler db.UpdateProgress, Sub(text) progress.Add(text)

        ' FailedMessage becomes the assertion's message, so a failing step shows its reason.
        Assert.True(db.Update(), db.FailedMessage)

        Assert.Equal("3.50", db.DatabaseVersion)
        For Each version As String In {"2.75", "2.76", "2.77", "3.00", "3.10", "3.11", "3.12", "3.13", "3.14", "3.15", "3.20", "3.21", "3.22", "3.23", "3.24", "3.25", "3.50"}
            Assert.Contains(progress, Function(text) text.StartsWith("Version " & version))
        Next
        ' The update makes one backup, named after the 2.74 version it started from.
        Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(folder, "Backups"), "Backend_2.74_*.mdb"))
        ' Tables, columns, indexes and rows of the steps.
        Assert.Contains("PointName", Columns(db, "tblMonuments"))
        Assert.Contains("r40", Columns(db, "tblProjects"))
        Assert.Contains("HorizontalDatum", Columns(db, "PullDownLists"))
        Assert.Contains("Spare10", Columns(db, "tblProjectFieldAliases"))
        Assert.Contains("SecurityGroup", Columns(db, "tblEmployees"))
        Assert.Contains("SiteCond6", Columns(db, "tblHelpWalkthroughProgress"))
        Assert.Contains("EditLists", Columns(db, "tblSecurityTemplates"))
        Assert.Equal(5, CInt(Scalar(db, "SELECT COUNT(*) FROM tblReports WHERE [46]=False AND ID IN (1, 24, 75, 77, 100)")))
        Assert.Equal(6, CInt(Scalar(db, "SELECT COUNT(*) FROM tblSiteCondCategory")))
        ' The projects' old site condition columns become tblSiteConditions rows.
        Assert.Equal("Dense", CStr(Scalar(db, "SELECT Condition FROM tblSiteConditions WHERE ProjectID=1 AND CategoryID=1")))
        Assert.Equal(12, CInt(Scalar(db, "SELECT COUNT(*) FROM tblDocTypes")))
        Assert.Equal(8, CInt(Scalar(db, "SELECT COUNT(*) FROM tblCustomGeopoints")))
        Assert.Equal("1/1/1900", CStr(Scalar(db, "SELECT SettingValue FROM GlobalSettings WHERE SettingName='LastScheduleMessageDate'")))
        Assert.Equal("1N", CStr(Scalar(db, "SELECT Township FROM PullDownLists WHERE ID=1")))
        ' In LIKE, _ matches any single character, so the pattern counts indexes with IX followed
        ' by any character anywhere in the name.
        Assert.Equal(8, CInt(Scalar(db, "SELECT COUNT(*) FROM sqlite_master WHERE type='index' AND name LIKE '%IX_%'")))
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "MidaRix Support", "DatabaseFields.xml")))
        Assert.True(IO.Directory.Exists(IO.Path.Combine(folder, "Project Image Maps")))
    End Sub

    <Fact>
    Public Sub UpdateRefusesWhileTheDatabaseIsInUse()
        Dim db As Database = OldDatabase()
        Dim folder As String = IO.Path.GetDirectoryName(db.BackendDB)
        ' An empty lock file beside the backend marks the database as in use.
        IO.File.WriteAllText(IO.Path.Combine(folder, "Backend.ldb"), "")

        Assert.False(db.Update())

        Assert.Equal("The database file is currently in use.", db.FailedMessage)
        Assert.Equal("2.74", db.DatabaseVersion)
        ' The refusal happens before any backup is made, and the version stays at 2.74.
        Assert.Empty(IO.Directory.GetFiles(IO.Path.Combine(folder, "Backups")))
    End Sub

    <Fact>
    Public Sub AFailingStepGivesFailedMessage()
        Dim db As Database = NewDatabase()
        ' With tblEmployees gone, the 3.50 step cannot complete.
        Execute(db, "DROP TABLE tblEmployees")

        Assert.False(db.Update("3.50", True))

        Assert.False(String.IsNullOrEmpty(db.FailedMessage))
        ' The failed step leaves the version stamp at 3.50.
        Assert.Equal("3.50", db.DatabaseVersion)

        ' The 2.75 reports do not fit a current database's tblReports.
        db = NewDatabase()
        ' Re-running the 2.75 step on a current database fails with the reports message.
        Assert.False(db.Update("275", True))
        Assert.Equal("Unable to update reports.", db.FailedMessage)
    End Sub

    <Fact>
    Public Sub ReApplyingAStepOnACurrentDatabaseSucceeds()
        Dim db As Database = NewDatabase()
        BRIROTECRegistry.BackendPath = IO.Path.GetDirectoryName(db.BackendDB)

        ' Re-applying step 300 on a 3.50 database succeeds and sets the stamp to that step's
        ' version, 3.00.
        Assert.True(db.Update("300", True), db.FailedMessage)

        Assert.Equal("3.00", db.DatabaseVersion)
        ' Running the step again adds no duplicates: there are still six categories and one
        ' DailyShutDownTime setting.
        Assert.Equal(6, CInt(Scalar(db, "SELECT COUNT(*) FROM tblSiteCondCategory")))
        Assert.Equal(1, CInt(Scalar(db, "SELECT COUNT(*) FROM GlobalSettings WHERE SettingName='DailyShutDownTime'")))
    End Sub

    <Fact>
    Public Sub UpdateTo360RunsThe360Step()
        Dim db As Database = NewDatabase()

        ' Called without the second argument, the 3.60 step runs, and IsCurrent still holds at
        ' 3.60.
        Assert.True(db.Update("360"), db.FailedMessage)

        Assert.Equal("3.60", db.DatabaseVersion)
        Assert.True(db.IsCurrent)
    End Sub

    <Fact>
    Public Sub RegistrationDemoAndSeatsComeFromTheDatabase()
        Dim demo As Database = NewDatabase(demo:=True)
        Dim fresh As Database = NewDatabase()
        ' Any code written into the company row does not make the database registered.
        Execute(demo, "UPDATE tblMyCompanyInformation SET [Registration Code]='ANY-KEY-0001'")
        Execute(demo, "INSERT INTO tblWorkstations ([Name]) VALUES ('DESK1')")

        Assert.False(demo.IsRegistered)
        Assert.False(fresh.IsRegistered)
        Assert.True(demo.IsDemo)
        Assert.False(fresh.IsDemo)
        ' The demo allows two licences, and the one workstation inserted above uses one of them.
        Assert.Equal(2, demo.LicenseCount)
        Assert.Equal(1, demo.UsedLicenseCount)
        ' The default property takes a workstation name and tells whether that workstation is
        ' listed.
        Assert.True(demo("DESK1"))
        Assert.False(demo("DESK2"))
    End Sub

    <Fact>
    Public Sub ExtractLaysTheDatabaseFolderWithProgress()
        Dim folder As String = NewTempFolder()
        Dim db As New Database
        Dim names As New List(Of String)
        ' The handler's cancel argument is ByRef, so a listener can stop the extraction.
        AddHandler db.ExtractProgress, Sub(name As String, position As Integer, total As Integer, ByRef cancel As Boolean) names.Add(name)

        Assert.True(db.ExtractNewDatabase(Nothing, folder))

        Assert.Contains("Backend.mdb", names)
        ' Forward slashes in these names combine into nested folders on Unix.
        For Each item As String In {"Backups", "Contracts", "Invoices", "MidaRix Support/Sections", "MidaRix Support/Templates"}
            Assert.True(IO.Directory.Exists(IO.Path.Combine(folder, item)), item)
        Next
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "MidaRix Support", "DatabaseFields.xml")))

        ' a listener that sets Cancel stops the extraction before the first entry
        Dim stopped As String = NewTempFolder()
        ' A second handler is added next to the first; one setting cancel is enough to stop the
        ' extraction and leave the target folder empty.
        AddHandler db.ExtractProgress, Sub(name As String, position As Integer, total As Integer, ByRef cancel As Boolean) cancel = True
        Assert.False(db.ExtractNewDatabase(Nothing, stopped))
        Assert.Empty(IO.Directory.GetFileSystemEntries(stopped))
    End Sub

    <Fact>
    Public Sub CompactRepairReplacesTheBackendUnlessInUse()
        Dim db As Database = NewDatabase(demo:=True)
        Dim folder As String = IO.Path.GetDirectoryName(db.BackendDB)
        Dim lockFile As String = IO.Path.Combine(folder, "Backend.ldb")
        ' The backend's last-write time is taken before the lock file exists, to tell whether it
        ' gets replaced.
        Dim before As Date = IO.File.GetLastWriteTimeUtc(db.BackendDB)
        IO.File.WriteAllText(lockFile, "")

        ' With the lock file present, CompactRepair leaves the backend unchanged, and its message
        ' box is closed by the timer.
        ClosingMessageBoxes(Sub() db.CompactRepair())
        Assert.Equal(before, IO.File.GetLastWriteTimeUtc(db.BackendDB))

        IO.File.Delete(lockFile)
        ' Waiting over a second ensures a rewrite gets a different write time even on filesystems
        ' that keep one-second timestamps.
        Threading.Thread.Sleep(1100)
        ClosingMessageBoxes(Sub() db.CompactRepair())
        Assert.NotEqual(before, IO.File.GetLastWriteTimeUtc(db.BackendDB))
        Assert.Equal("3.50", db.DatabaseVersion)
        Assert.True(db.IsDemo)
        ' Only Backend.mdb is left in the folder: no lock file, no temporary compact copy.
        Assert.Single(IO.Directory.GetFiles(folder))
    End Sub

End Class
