Imports System.IO
Imports System.Reflection
Imports BRIROTECLaunch
Imports Microsoft.Win32

' The launcher's jobs, each started from MainForm's own menu item or button and run through the
' database library on databases the launcher creates itself. The launcher's install folder is the
' tests' own (App.Path), so every test lays it out afresh. Dialogs are answered by a WinForms timer
' on the UI thread (Answers); any dialog not expected is closed and shows up in the list it keeps.
Public Class LauncherTests
    Implements IDisposable

    ''' <summary>
    ''' Per-user registry key the launcher keeps its settings under: BackEndPath is set here by the
    ''' tests and LastUser is read back. StoredSetting turns this same path into Mono's on-disk
    ''' registry folder by lowercasing it and replacing each backslash with a slash.
    ''' </summary>
    Private Const SettingsKey As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"
    ''' <summary>
    ''' The launcher window each test drives. xUnit makes a new instance for each test, so this is
    ''' always a fresh MainForm, built only after the constructor has cleared the install folder and
    ''' the registry.
    ''' </summary>
    Private ReadOnly _Form As MainForm
    ''' <summary>
    ''' When this test instance was made. StopStartedPrograms kills only processes that started no
    ''' earlier than one second before this, so programs running before the test are left alone.
    ''' </summary>
    Private ReadOnly _Started As DateTime = DateTime.Now

    ''' <summary>
    ''' Resets everything the launcher reads when it opens. It removes the saved list, the front end
    ''' and the workgroup file, deletes the Data folder and points BackEndPath at that now-missing
    ''' folder. It also removes the Office 10 Access key, so Access reads as not installed until a
    ''' test writes InstallRoot or calls InstallAccess.
    ''' </summary>
    Public Sub New()
        For Each f As String In {"Databases.xml", "Frontend.mde", "Project Tracker Pro.mdw"}
            If File.Exists(IO.Path.Combine(BinPath, f)) Then File.Delete(IO.Path.Combine(BinPath, f))
        Next
        ' Recursive, because Data holds the database folders that earlier tests created, such as
        ' COMPANYDB and COMPANYDB_0.
        If Directory.Exists(IO.Path.Combine(BinPath, "Data")) Then Directory.Delete(IO.Path.Combine(BinPath, "Data"), True)
        ' CreateSubKey opens the key if it already exists, so this works on both the first run and
        ' later runs.
        Registry.CurrentUser.CreateSubKey(SettingsKey).SetValue("BackEndPath", IO.Path.Combine(BinPath, "Data"))
        ' Passing False means a missing key is not an error. This matters on the first run, before
        ' any test has written InstallRoot.
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Office\10.0\Access", False)
        _Form = New MainForm
        ' The form must be visible: Button.PerformClick does nothing on a control that cannot be
        ' selected, and btnOk/btnCancel are clicked this way.
        _Form.Show()
    End Sub

    ''' <summary>
    ''' Called by xUnit after each test. The form may already be disposed, because Ok and Cancel can
    ''' close the launcher themselves. Programs the launch started are killed afterwards, so they
    ''' stop holding files in the install folder before the next test clears it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _Form.IsDisposed Then _Form.Dispose()
        StopStartedPrograms()
    End Sub

    ' ---- startup -----------------------------------------------------------------------------

    <Fact>
    Public Sub StartsWithTheDefaultRowThenWithTheSavedList()
        ' The version gate in App.Main lets the main form open.
        Assert.Equal(BRIROTECLaunch.App.CurrentVersion, Database.LibraryVersion)
        ' The database is made through the fixture form's Create job, which also writes
        ' Databases.xml. Deleting that file leaves the new forms below with nothing but the
        ' registry to go on.
        Dim backend As String = CreateDatabase()
        File.Delete(IO.Path.Combine(BinPath, "Databases.xml"))
        ' The new form has no saved list, so it builds its only row, captioned Default, from this
        ' folder; the row's Path is the Backend.mdb inside it.
        Registry.CurrentUser.CreateSubKey(SettingsKey).SetValue("BackEndPath", IO.Path.GetDirectoryName(backend))

        ' Each Using block makes its own MainForm, so the list is loaded afresh from the current
        ' files and registry, and the form is disposed before the next one opens.
        Using form As New MainForm
            form.Show()
            ' Single() fails the test if the registry fallback produced anything other than
            ' exactly one row.
            Dim row As DataRow = form.dsDatabases.Databases.Rows.Cast(Of DataRow).Single()
            Assert.Equal("Default", row("Caption"))
            Assert.Equal(backend, row("Path"))
            Assert.Equal("Default", form.mcbDatabases.Text)
            Assert.True(form.btnOk.Enabled)
        End Using

        ' A saved list wins over the registry; the selected row is preselected, a missing file is marked.
        Dim ds As New DatabasesDataset
        ' The first row points into a Data\Gone folder that is never created, so the form must
        ' flag it as missing. The second row names the real backend and carries True in both flag
        ' columns.
        ds.Databases.Rows.Add(Nothing, "Gone", IO.Path.Combine(BinPath, "Data", "Gone", "Backend.mdb"), False, False)
        ds.Databases.Rows.Add(Nothing, "Mine", backend, True, True)
        ds.WriteXml(IO.Path.Combine(BinPath, "Databases.xml"))
        Using form As New MainForm
            form.Show()
            ' Both rows come from the saved file, and the registry's folder adds no third row. Row
            ' 0 (Gone) is flagged missing and row 1 is not, yet Ok stays enabled because the
            ' selected row exists.
            Assert.Equal(2, form.dsDatabases.Databases.Count)
            Assert.Equal("Mine", form.mcbDatabases.Text)
            Assert.True(CBool(form.dsDatabases.Databases.Rows(0)("IsMissing")))
            Assert.False(CBool(form.dsDatabases.Databases.Rows(1)("IsMissing")))
            Assert.True(form.btnOk.Enabled)
        End Using
    End Sub

    ' ---- creating and opening databases ----------------------------------------------------------

    <Fact>
    Public Sub CreatesANewDatabaseInThePickedFolder()
        ' Every status-bar text is recorded as it changes, because extraction rewrites the bar
        ' several times and only the last text would be left afterwards.
        Dim status As New List(Of String)
        AddHandler _Form.StatusBarForm.TextChanged, Sub() status.Add(_Form.StatusBarForm.Text)
        ' PickFolder(Nothing) accepts the folder the browser proposes. That proposal is
        ' Data\COMPANYDB under the install folder, as the backend path checked below shows.
        Dim seen = Answer(Sub() _Form.mniCreateNewDB.PerformClick(), PickFolder(Nothing))

        ' Exactly one dialog, the folder browser, appears; a successful create shows no message
        ' box.
        Assert.Equal({"Browse For Folder"}, seen)
        Dim backend As String = IO.Path.Combine(BinPath, "Data", "COMPANYDB", "Backend.mdb")
        Assert.True(File.Exists(backend))
        Assert.Contains("Extracting new database...", status)
        ' Progress lines have the form "Extracting: <position> | ...", so one starting with
        ' position 1 proves the first archive entry was reported.
        Assert.Contains(status, Function(s) s.StartsWith("Extracting: 1 | "))
        AssertListed("COMPANYDB", backend)
        ' A new database comes out at version 3.50. DatabaseOf opens it through the workgroup
        ' file, the same way the launcher does.
        Assert.Equal("3.50", DatabaseOf(backend).DatabaseVersion)
    End Sub

    <Fact>
    Public Sub InstallsADemoDatabaseInThePickedFolder()
        ' The demo goes to a folder outside the install folder, created beforehand so the browser
        ' can be given an existing path.
        Dim folder As String = IO.Path.Combine(NewTempFolder(), "Demo Company")
        Directory.CreateDirectory(folder)
        Dim status As New List(Of String)
        AddHandler _Form.StatusBarForm.TextChanged, Sub() status.Add(_Form.StatusBarForm.Text)
        ' The dialogs are not checked here, so Answer's returned list is ignored.
        Answer(Sub() _Form.mniInstallDemoDB.PerformClick(), PickFolder(folder))

        Dim backend As String = IO.Path.Combine(folder, "Backend.mdb")
        Assert.True(File.Exists(backend))
        Assert.Contains(status, Function(s) s.StartsWith("Extracting: "))
        ' The pre-made Data\DEMO folder was left empty and is removed again.
        Assert.False(Directory.Exists(IO.Path.Combine(BinPath, "Data", "DEMO")))
        AssertListed("Demo Company", backend)
        Assert.True(DatabaseOf(backend).IsDemo)
    End Sub

    <Fact>
    Public Sub OpensAnExistingDatabaseFolderOnce()
        ' A database is created and then cleared from the list. Its files stay on disk, so the
        ' Open job starts from an empty list with a real database folder to find.
        Dim backend As String = CreateDatabase()
        Answer(Sub() _Form.mniClearDB.PerformClick(), Press("Yes"))
        ' A folder with no Backend.mdb in it, which the Open job must reject.
        Dim empty As String = NewTempFolder()

        ' seen(0) is the folder browser and seen(1) is the missing-database question. Answering No
        ' declines picking another folder, so the job ends with nothing added.
        Dim seen = Answer(Sub() _Form.mniOpenExistingDB.PerformClick(), PickFolder(empty), Press("No"))
        Assert.Equal("Missing Database: A Project Tracker Pro database does not exists in this location." & vbNewLine & "Would you like to select another one?", seen(1))
        Assert.Equal(0, _Form.dsDatabases.Databases.Count)

        ' Opening the real folder lists it again, with the folder's name as its caption, and marks
        ' it selected.
        Answer(Sub() _Form.mniOpenExistingDB.PerformClick(), PickFolder(IO.Path.GetDirectoryName(backend)))
        AssertListed("COMPANYDB", backend)

        ' Opening the same folder a second time only shows an OK message, and the list still has
        ' one entry, so a path is never listed twice.
        seen = Answer(Sub() _Form.mniOpenExistingDB.PerformClick(), PickFolder(IO.Path.GetDirectoryName(backend)), Press("OK"))
        Assert.Equal("Existing Database: This database already exists in the list.", seen(1))
        Assert.Equal(1, _Form.dsDatabases.Databases.Count)
    End Sub

    ' ---- Ok: the checks of pOpenBRIROTEC in order --------------------------------------------------

    <Fact>
    Public Sub OkChecksTheRuntimeFilesAndTheDatabaseInOrder()
        ' The constructor removed both the Access key and the runtime files, so the first click
        ' stops at the registry check and then reports the missing runtime, in that order.
        Dim backend As String = CreateDatabase()
        ' FirstLines keeps only the first line of each "caption: message", because these messages
        ' go on with paths and advice on later lines.
        Assert.Equal({"Registry Error: There was a problem locating Microsoft Access",
                      "Missing Runtime Files: The Microsoft Access Runtime was not found on your PC."}, FirstLines(ClickOk()))

        ' InstallRoot\Path now exists, which passes the registry check, so the next failure is the
        ' missing front end.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Office\10.0\Access\InstallRoot").SetValue("Path", BinPath)
        Assert.Equal({"Missing Runtime Files: Unable to locate the main Project Tracker Pro Access application 'FrontEnd.mde'."}, FirstLines(ClickOk()))

        ' InstallAccess lays out both runtime files. Deleting only the workgroup file then makes
        ' that the one check that fails.
        InstallAccess()
        File.Delete(IO.Path.Combine(BinPath, "Project Tracker Pro.mdw"))
        Assert.Equal({"Missing Runtime Files: Unable to locate the Project Tracker Pro Access security file 'Project Tracker Pro.mdw'."}, FirstLines(ClickOk()))

        ' Restores both files; the backend is then moved aside to fail the database check, and
        ' moved back before the next step.
        InstallAccess()
        File.Move(backend, backend & ".away")
        Assert.Equal({"Missing Database: Unable to locate the database:"}, FirstLines(ClickOk()))
        File.Move(backend & ".away", backend)

        ' A new database is current but not registered: registration is offered and refused.
        Dim seen = ClickOk(Press("Yes"), AddressOf CancelDialog)
        ' The second entry is just the registration dialog's caption, because that form has no
        ' message part.
        Assert.Equal({"Database Not Registered: This database has not been registered with the current system.", "Database Registration"}, FirstLines(seen))
        ' A cancelled registration leaves the launcher open instead of starting Access.
        Assert.True(_Form.Visible)
        ' The Ok checks have already stored the selected database's folder as BackEndPath. The
        ' constructor had pointed it at Data, not Data\COMPANYDB.
        Assert.Equal(IO.Path.GetDirectoryName(backend), Registry.CurrentUser.OpenSubKey(SettingsKey).GetValue("BackEndPath"))
    End Sub

    <Fact>
    Public Sub OkOffersTheUpdateToAnOutOfDateDatabaseAndUpdatesIt()
        Dim backend As String = CreateDatabase()
        InstallAccess()
        ' Stamping 3.25 makes the database out of date, so Ok offers the update before the
        ' registration question.
        SetVersion(backend, "3.25")

        ' Yes runs the update, and No declines registration afterwards, which ends the job.
        Dim seen = ClickOk(Press("Yes"), Press("No"))
        Assert.Equal({"Database Not Updated: This database has not been updated to the latest version.",
                      "Database Not Registered: This database has not been registered with the current system."}, FirstLines(seen))
        Assert.Equal("3.50", DatabaseOf(backend).DatabaseVersion)
        ' The update first backs up the database into Backups beside it, named after the version
        ' it had before (Backend_3.25_...).
        Assert.NotEmpty(Directory.GetFiles(IO.Path.Combine(IO.Path.GetDirectoryName(backend), "Backups"), "Backend_3.25_*.mdb"))
    End Sub

    <Fact>
    Public Sub OkStartsAccessStraightAwayForADatabaseOlderThan274()
        Dim backend As String = CreateDatabase()
        InstallAccess()
        ' At 2.70, below 2.74, Ok skips the update and registration questions and starts Access
        ' straight away.
        SetVersion(backend, "2.70")
        ' Removing the saved list lets AssertListed below prove that this path writes the list
        ' again before the launcher exits.
        File.Delete(IO.Path.Combine(BinPath, "Databases.xml"))

        ' LastUser is removed and flushed to disk, so the value the started programs write can be
        ' told apart from an earlier one.
        Registry.CurrentUser.CreateSubKey(SettingsKey).DeleteValue("LastUser", False)
        Registry.CurrentUser.CreateSubKey(SettingsKey).Flush()

        ' No dialog may appear on this path.
        Dim seen = ClickOk()
        Assert.Empty(seen)
        ' WaitFor keeps pumping messages, so the form can finish closing itself while the test
        ' waits.
        Assert.True(WaitFor(Function() _Form.IsDisposed), "the launcher did not close")
        ' The list was saved, and the Access stand-in opened the front end and relinked it to the backend.
        AssertListed("COMPANYDB", backend)
        ' LastLinkPath reads the Settings table of Frontend.mde in the install folder. It only
        ' matches once the opened front end has relinked to this backend folder.
        Assert.True(WaitFor(Function() LastLinkPath() = IO.Path.GetDirectoryName(backend)), "the front end was not opened")
        ' The employee signed in there (the new database's only one) is the editor's user.
        Assert.True(WaitFor(Function() StoredSetting("LastUser") = "1"), "no employee signed in")
    End Sub

    <Fact>
    Public Sub HideOpensTheOnlyDatabaseWithoutShowingTheLauncher()
        ' The database is made old enough for Ok to open it straight away, as in the previous
        ' test, but here the launcher runs as its own process.
        Dim backend As String = CreateDatabase()
        InstallAccess()
        SetVersion(backend, "2.70")
        ' The registry's backend is another folder: the launcher itself stores this one before it exits.
        ' Mono's registry reaches another process only once written out.
        Registry.CurrentUser.CreateSubKey(SettingsKey).Flush()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Office\10.0\Access\InstallRoot").Flush()

        ' The quotes keep an install path with spaces as one argument. /HIDE makes the launcher
        ' open the only listed database without showing its window.
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(BinPath, "BRIROTECLaunch.exe") & """ /HIDE")
        info.UseShellExecute = False
        Using launcher As Process = Process.Start(info)
            ' Waits up to 60 seconds, and kills the launcher on timeout so it cannot outlive the
            ' test, before asserting.
            Dim exited As Boolean = launcher.WaitForExit(60000)
            If Not exited Then launcher.Kill()
            Assert.True(exited, "the launcher did not exit")
            Assert.Equal(0, launcher.ExitCode)
        End Using
        ' AssertListed reads the Databases.xml that the child process wrote.
        AssertListed("COMPANYDB", backend)

        Assert.True(WaitFor(Function() LastLinkPath() = IO.Path.GetDirectoryName(backend)), "the front end was not opened")
    End Sub

    ' ---- selected database -----------------------------------------------------------------------

    <Fact>
    Public Sub RegisterDatabaseKeepsOkDisabledForAnyKey()
        ' Only a selected database is needed, so the returned path is ignored.
        CreateDatabase()
        Dim okEnabled As New List(Of Boolean)
        ' btnOk.Enabled is sampled twice: once with the company field blank, and once with every
        ' field filled including a key. Both samples must be False.
        Dim seen = Answer(Sub() _Form.mniRegisterDB.PerformClick(),
            Sub(dlg As Form)
                Dim company = FindControl(dlg, "txtCompany"), owner = FindControl(dlg, "txtOwner")
                Dim seats = FindControl(dlg, "ntxtSeats"), key = FindControl(dlg, "txtLicenseKey")
                company.Text = "" : okEnabled.Add(FindControl(dlg, "btnOk").Enabled)
                company.Text = "Survey Co" : owner.Text = "Pat Doe" : seats.Text = "3"
                key.Text = "A26B15-BF2E5A-C7ACC4-6B7A46-1D79C7-53"
                okEnabled.Add(FindControl(dlg, "btnOk").Enabled)
                ' Cancelling ensures nothing is ever registered, whatever the state of the OK
                ' button.
                CancelDialog(dlg)
            End Sub)
        Assert.Equal({"Database Registration"}, seen)
        ' OK stays disabled even with all four fields filled, so the dialog accepts none of the
        ' keys entered here.
        Assert.Equal({False, False}, okEnabled)
    End Sub

    <Fact>
    Public Sub CustomReportsListsTheReportsAndKeepsThePurchaseCheck()
        Dim backend As String = CreateDatabase()
        Dim reports As New List(Of String)
        ' Both flags start at True, so the False assertions can pass only if the handler actually
        ' ran and read the controls.
        Dim installEnabled As Boolean = True, passwordEnabled As Boolean = True
        Answer(Sub() _Form.mniCustomReports.PerformClick(),
            Sub(dlg As Form)
                ' The report picker is a Janus MultiColumnCombo whose DataSource is a DataTable
                ' with a Report column.
                Dim combo = DirectCast(FindControl(dlg, "mcbReports"), Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                For Each row As DataRow In DirectCast(combo.DataSource, DataTable).Rows
                    reports.Add(row("Report").ToString)
                Next
                ' Choosing the report with value 2 enables the password box. A wrong password is
                ' then typed, which must leave Install disabled.
                combo.Value = 2
                passwordEnabled = FindControl(dlg, "txtPassword").Enabled
                FindControl(dlg, "txtPassword").Text = "a guess"
                installEnabled = FindControl(dlg, "btnInstall").Enabled
                CancelDialog(dlg)
            End Sub)
        ' The first row is a placeholder prompt, followed by the two custom reports.
        Assert.Equal({"(Select a custom report)", "Weekly Hours Report", "Weekly Hours Report, All Projects"}, reports)
        Assert.True(passwordEnabled)
        Assert.False(installEnabled)

        ' A report already installed in tblReports ([46] cleared) disables the password box.
        ExecuteSql(backend, "UPDATE [tblReports] SET [46]=False WHERE [Report Name]='frmReportWeeklyHours(Custom)'")
        ' The dialog reads tblReports again when it reopens, so the same choice now finds the
        ' report installed.
        Answer(Sub() _Form.mniCustomReports.PerformClick(),
            Sub(dlg As Form)
                Dim combo = DirectCast(FindControl(dlg, "mcbReports"), Janus.Windows.GridEX.EditControls.MultiColumnCombo)
                combo.Value = 2
                passwordEnabled = FindControl(dlg, "txtPassword").Enabled
                CancelDialog(dlg)
            End Sub)
        Assert.False(passwordEnabled)
    End Sub

    <Fact>
    Public Sub ShowsTheDatabaseVersion()
        CreateDatabase()
        ' The single version message is closed with OK.
        Dim seen = Answer(Sub() _Form.mniDBVersion.PerformClick(), Press("OK"))
        Assert.Single(seen)
        ' Both versions appear in one message. The backend part ends with the 3.50 that a new
        ' database has.
        Assert.StartsWith("Version Information: Frontend Version: ", seen(0))
        Assert.EndsWith("Backend Version: 3.50", seen(0))
    End Sub

    <Fact>
    Public Sub ReAppliesTheChosenUpdateAndShowsWhyOneFails()
        Dim backend As String = CreateDatabase()
        InstallAccess() ' the 3.00 step secures the database with the workgroup file
        ' Shared by both runs below. It checks that the dialog proposes "313", picks "300" instead
        ' and presses OK; versions are written without the dot here.
        Dim chosen As Action(Of Form) =
            Sub(dlg As Form)
                Assert.Equal("313", DirectCast(dlg, DBUpdatesDialog).Version)
                DirectCast(dlg, DBUpdatesDialog).Version = "300"
                Press("OK")(dlg)
            End Sub
        ' Yes confirms the update that was picked.
        Dim seen = Answer(Sub() _Form.mniReApplyDBUpdate.PerformClick(), chosen, Press("Yes"))
        ' Only the caption, the text before the first colon, of each first line is compared.
        Assert.Equal({"Run Database Update", "Confirm Update"}, FirstLines(seen).Select(Function(s) s.Split(":"c)(0)))
        ' Exactly one backup, named after the version before the step (3.50), is made beside the
        ' database.
        Assert.Single(Directory.GetFiles(IO.Path.Combine(IO.Path.GetDirectoryName(backend), "Backups"), "Backend_3.50_*.mdb"))
        ' Its folders and files go beside the chosen database, not into the registry's backend folder.
        Assert.True(Directory.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(backend), "Project Image Maps")))
        Assert.False(Directory.Exists(IO.Path.Combine(BinPath, "Data", "Project Image Maps")))

        ' While the database is in use (its lock file is there) the update fails with its message.
        File.WriteAllText(IO.Path.Combine(IO.Path.GetDirectoryName(backend), "Backend.ldb"), "")
        ' The fourth answer closes the failure message, which is seen(2), after the picker and the
        ' confirmation.
        seen = Answer(Sub() _Form.mniReApplyDBUpdate.PerformClick(), chosen, Press("Yes"), Press("OK"))
        Assert.Equal(3, seen.Count)
        Assert.Contains("in use", seen(2))
    End Sub

    <Fact>
    Public Sub CompactsAndRepairsTheDatabase()
        Dim backend As String = CreateDatabase()
        ' The message box has an empty caption, hence the leading ": ".
        Dim seen = Answer(Sub() _Form.mniCompactRepair.PerformClick(), Press("OK"))
        Assert.Equal({": Compact/Repair complete."}, seen)
        Assert.Equal("3.50", DatabaseOf(backend).DatabaseVersion)
        ' Only one .mdb is left in the folder, so the compacted file replaced the original and no
        ' temporary copy remains.
        Assert.Single(Directory.GetFiles(IO.Path.GetDirectoryName(backend), "*.mdb"))
    End Sub

    <Fact>
    Public Sub ResetsTheFrontEndsDatabaseLink()
        ' InstallAccess lays out a fresh Frontend.mde. The link path is then set to another
        ' folder, so the reset has something to change.
        InstallAccess()
        ExecuteSql(IO.Path.Combine(BinPath, "Frontend.mde"), "UPDATE Settings SET [SettingValue]='/srv/ptp/Data' WHERE [SettingName]='LastLinkPath'")
        Dim seen = Answer(Sub() _Form.mniResetLinkPath.PerformClick(), Press("OK"))
        Assert.Equal({"Reset Successful: The link path has been successfully reset."}, seen)
        ' Reset writes C:\ as the link path.
        Assert.Equal("C:\", LastLinkPath())
    End Sub

    ' ---- database list ---------------------------------------------------------------------------

    <Fact>
    Public Sub RenamesRemovesAndClearsListEntries()
        ' The second create proposes a new name because COMPANYDB is taken. It is added as
        ' COMPANYDB_0 and becomes the selected entry.
        Dim first As String = CreateDatabase()
        Dim second As String = CreateDatabase()

        Answer(Sub() _Form.mniRenameDB.PerformClick(),
            Sub(dlg As Form)
                ' Renaming acts on the selected (second) entry, and the dialog opens with its
                ' current caption.
                Assert.Equal("COMPANYDB_0", DirectCast(dlg, DBCaptionDialog).DBListItemCaption)
                DirectCast(dlg, DBCaptionDialog).DBListItemCaption = "Main Office"
                Press("OK")(dlg)
            End Sub)
        AssertListed("Main Office", second)

        ' Remove also acts on the selected entry. The saved file then holds only the first path,
        ' so the removal was written to disk.
        Answer(Sub() _Form.mniRemoveDB.PerformClick(), Press("Yes"))
        Dim ds As New DatabasesDataset
        ds.ReadXml(IO.Path.Combine(BinPath, "Databases.xml"))
        Assert.Equal({first}, ds.Databases.Rows.Cast(Of DataRow).Select(Function(r) r("Path").ToString))
        ' After removal, the remaining entry is shown in the combo.
        Assert.Equal("COMPANYDB", _Form.mcbDatabases.Text)

        ' Clear empties the saved list but leaves the database files on disk.
        Answer(Sub() _Form.mniClearDB.PerformClick(), Press("Yes"))
        ds = New DatabasesDataset
        ds.ReadXml(IO.Path.Combine(BinPath, "Databases.xml"))
        Assert.Equal(0, ds.Databases.Count)
        Assert.True(File.Exists(first))
    End Sub

    <Fact>
    Public Sub CancelExitsTheLauncher()
        ' No answers are given and none are needed: Cancel shows no dialog.
        Dim seen = Answer(Sub() _Form.btnCancel.PerformClick())
        Assert.Empty(seen)
        ' Either outcome counts as exiting: the form disposed, or only hidden.
        Assert.True(_Form.IsDisposed OrElse Not _Form.Visible)
    End Sub

    ' ---- helpers -------------------------------------------------------------------------------

    ''' <summary>Runs the Create job with the folder the dialog proposes; returns the new Backend.mdb.</summary>
    Private Function CreateDatabase() As String
        ' Paths are snapshotted before the job, so Except finds the one row it adds. Single fails
        ' if the job added no row or more than one.
        Dim before = _Form.dsDatabases.Databases.Rows.Cast(Of DataRow).Select(Function(r) r("Path").ToString).ToList
        Answer(Sub() _Form.mniCreateNewDB.PerformClick(), PickFolder(Nothing))
        Return _Form.dsDatabases.Databases.Rows.Cast(Of DataRow).Select(Function(r) r("Path").ToString).Except(before).Single()
    End Function

    ''' <summary>
    ''' Existing copies are deleted first, because tests change or remove these files, so Install
    ''' always lays them out fresh.
    ''' </summary>
    Private Sub InstallAccess()
        For Each f As String In {"Frontend.mde", "Project Tracker Pro.mdw"}
            If File.Exists(IO.Path.Combine(BinPath, f)) Then File.Delete(IO.Path.Combine(BinPath, f))
        Next
        MSAccess.AccessRuntime.Install(BinPath)
    End Sub

    ''' <summary>
    ''' Clicks Ok and answers its dialogs in order, returning what each showed.
    ''' </summary>
    Private Function ClickOk(ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Answer(Sub() _Form.btnOk.PerformClick(), answers)
    End Function

    ''' <summary>
    ''' Reads the saved file rather than the form's dataset, so it checks what was written to disk.
    ''' The row for the backend must also be the selected one.
    ''' </summary>
    Private Sub AssertListed(caption As String, backend As String)
        Dim ds As New DatabasesDataset
        ds.ReadXml(IO.Path.Combine(BinPath, "Databases.xml"))
        Dim row As DataRow = ds.Databases.Rows.Cast(Of DataRow).Single(Function(r) r("Path").ToString = backend)
        Assert.Equal(caption, row("Caption"))
        Assert.True(CBool(row("Selected")))
    End Sub

    ''' <summary>
    ''' Splits on CR or LF alone, so both Windows and Unix line ends give the same first line.
    ''' </summary>
    Private Shared Function FirstLines(seen As List(Of String)) As String()
        Return seen.Select(Function(s) s.Split({vbCr, vbLf}, StringSplitOptions.None)(0)).ToArray
    End Function

    ''' <summary>
    ''' A new Database object on each call, so every version or demo check reads the file as it is
    ''' now.
    ''' </summary>
    Private Shared Function DatabaseOf(backend As String) As Database
        Return New Database With {.BackendDB = backend, .SystemDB = IO.Path.Combine(BinPath, "Project Tracker Pro.mdw")}
    End Function

    ''' <summary>The library's own OleDb connection (the Jet stand-in), as PTPADO takes it.</summary>
    Private Shared Function Connection(file As String) As IDbConnection
        ' The connection type is looked up by name in the library's own assembly; passing True
        ' makes it throw if the type is absent. The connection string is the launcher's, so the
        ' file is opened as the launcher opens it.
        Dim type As Type = GetType(Database).Assembly.GetType("System.Data.OleDb.OleDbConnection", True)
        Return DirectCast(Activator.CreateInstance(type, BRIROTECLaunch.App.ConnectionString(file)), IDbConnection)
    End Function

    ''' <summary>
    ''' DatabaseVersion is a property with an argument; assigning it stores the version in the given
    ''' database.
    ''' </summary>
    Private Shared Sub SetVersion(backend As String, version As String)
        PTPADO.DatabaseVersion(Connection(backend)) = version
    End Sub

    ''' <summary>
    ''' The Using list disposes the command and then the connection, even if the statement throws.
    ''' </summary>
    Private Shared Sub ExecuteSql(file As String, sql As String)
        Using conn As IDbConnection = Connection(file), cmd As IDbCommand = conn.CreateCommand()
            cmd.CommandText = sql
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the front end's stored link folder; the reset and the Ok tests compare against it.
    ''' </summary>
    Private Shared Function LastLinkPath() As String
        Using conn As IDbConnection = Connection(IO.Path.Combine(BinPath, "Frontend.mde")), cmd As IDbCommand = conn.CreateCommand()
            cmd.CommandText = "SELECT [SettingValue] FROM Settings WHERE [SettingName]='LastLinkPath'"
            conn.Open()
            Return CStr(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>
    ''' Polls every 250 ms for up to 60 seconds. An exception from condition, such as a file not yet
    ''' written, counts as not yet true. DoEvents keeps the UI thread handling messages, so the form
    ''' under test can close itself meanwhile.
    ''' </summary>
    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(60)
        Do
            Try
                If condition() Then Return True
            Catch
            End Try
            Application.DoEvents()
            Threading.Thread.Sleep(250)
        Loop While DateTime.Now < until
        Return False
    End Function

    ''' <summary>A setting as another process wrote it out to Mono's registry (this process keeps its own copy).</summary>
    Private Shared Function StoredSetting(name As String) As String
        ' Builds HOME/.mono/registry/CurrentUser/<lowercased key path>/values.xml, the file Mono's
        ' registry keeps the key's values in.
        Dim values As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono", "registry", "CurrentUser",
                                               SettingsKey.ToLowerInvariant.Replace("\", "/"), "values.xml")
        Dim doc As New Xml.XmlDocument
        doc.Load(values)
        ' If the value is absent, SelectSingleNode returns Nothing and InnerText throws. WaitFor
        ' treats that as not yet true.
        Return doc.SelectSingleNode("/values/value[@name='" & name & "']").InnerText
    End Function

    ''' <summary>Ends the Access stand-in and the editor a test's launch started from this folder.</summary>
    Private Sub StopStartedPrograms()
        ' Each process's command line is read from Linux's /proc, with its NUL separators turned
        ' into spaces. Processes that have exited, or cannot be read, throw and are skipped.
        For Each proc As Process In Process.GetProcesses()
            Try
                Dim cmdline As String = File.ReadAllText("/proc/" & proc.Id & "/cmdline").Replace(ChrW(0), " ")
                ' A process is killed only if it started with this test, is not the test runner
                ' itself, and runs MSACCESS.exe or MidaRix.exe from the install folder.
                If proc.StartTime >= _Started.AddSeconds(-1) AndAlso proc.Id <> Process.GetCurrentProcess.Id AndAlso
                   (cmdline.Contains(IO.Path.Combine(BinPath, "MSACCESS.exe")) OrElse cmdline.Contains(IO.Path.Combine(BinPath, "MidaRix.exe"))) Then
                    proc.Kill()
                End If
            Catch
            End Try
        Next
    End Sub

    ' ---- answering dialogs -----------------------------------------------------------------------

    ''' <summary>
    ''' Runs a job; a timer on this (the UI) thread answers each modal dialog it opens with the next
    ''' answer and closes any further one. Returns "caption: message" of each dialog in order.
    ''' </summary>
    Private Shared Function Answer(job As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        ' seen keeps what each dialog showed. pending hands out the answers in order. handled
        ' makes sure a dialog still open on a later tick is not answered twice.
        Dim seen As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim handled As New HashSet(Of Form)
        ' A WinForms timer ticks on the UI thread and keeps ticking inside a modal dialog's
        ' message loop. That lets it answer dialogs while the job is blocked in ShowDialog.
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The last matching open form is the most recently opened modal dialog, so nested
                ' dialogs are answered innermost first.
                Dim dlg As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
                If dlg Is Nothing Then Return
                handled.Add(dlg)
                seen.Add(Describe(dlg))
                Try
                    ' Once the answers run out, any further dialog is cancelled. It still shows up
                    ' in seen, which is how unexpected dialogs get noticed.
                    If pending.Count > 0 Then pending.Dequeue()(dlg) Else CancelDialog(dlg)
                Catch ex As Exception
                    ' A failing answer, such as a missing button or a failed assertion, is
                    ' recorded in seen, and the dialog is cancelled so the job returns instead of
                    ' hanging.
                    seen.Add("(answer failed: " & ex.Message & ")")
                    CancelDialog(dlg)
                End Try
            End Sub
        timer.Start()
        Try
            job()
            ' Handles any messages the job left queued before the timer stops.
            Application.DoEvents()
        Finally
            ' Stopped in Finally, even if the job throws, so the timer cannot answer dialogs from
            ' later code.
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    Private Shared Function Press(caption As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   ' Button texts are compared with their & mnemonic markers removed and without
                   ' regard to case. First throws if the dialog has no such button, and Answer
                   ' records that.
                   Dim button As Button = AllControls(dlg).OfType(Of Button).First(Function(b) String.Equals(b.Text.Replace("&", ""), caption, StringComparison.OrdinalIgnoreCase))
                   button.PerformClick()
               End Sub
    End Function

    ''' <summary>Picks a folder in the folder browser (Nothing keeps the one it proposes) and presses OK.</summary>
    Private Shared Function PickFolder(folder As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   ' The browser form keeps the FolderBrowserDialog that opened it in a private
                   ' field named owner. Setting SelectedPath there before OK makes the dialog
                   ' return that folder.
                   Dim owner As Object = dlg.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
                   If folder IsNot Nothing Then DirectCast(owner, FolderBrowserDialog).SelectedPath = folder
                   Press("OK")(dlg)
               End Sub
    End Function

    Private Shared Sub CancelDialog(dlg As Form)
        ' Setting DialogResult on a modal form closes it, and ShowDialog returns Cancel to the
        ' job.
        dlg.DialogResult = DialogResult.Cancel
    End Sub

    Private Shared Function FindControl(dlg As Form, name As String) As Control
        ' Looks through every nested control, not just the form's direct children; First throws if
        ' no control has that name.
        Return AllControls(dlg).First(Function(c) c.Name = name)
    End Function

    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        ' Depth first: each control is yielded before its own children, at every level.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Class
