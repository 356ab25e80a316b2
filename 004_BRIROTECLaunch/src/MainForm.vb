' Runs the launcher window that keeps a list of backend database files, lets the user pick,
' create, import, maintain or remove one, and then starts the runtime with the frontend. The list
' lives in the typed dataset dsDatabases, is loaded from and written back to an XML file, and the
' drop-down mcbDatabases holds the Index key of the current row. Maintenance and launch helpers
' share one lazily created Database object, and each one points it at the selected row's backend
' file and the workgroup file before calling it. pOpenBRIROTEC runs its checks in a fixed order
' and only saves the list and closes the form when none of them cancelled.
Imports System.IO
Imports BRIROTECDatabaseLib

Public Class MainForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _Initialize()
    End Sub

#Region " Variables "

    ''' <summary>
    ''' Shared by every helper and created on first use; the create and install paths set it back to
    ''' Nothing after a cancel or a failed extraction, so the next helper builds a fresh one.
    ''' WithEvents lets its progress and visibility events drive the status bar and the form.
    ''' </summary>
    Private WithEvents _Database As Database
    ''' <summary>
    ''' Created only after a successful launch; its first tick closes the form.
    ''' </summary>
    Private WithEvents _CloseTimer As Timer
#End Region

#Region " Properties "

    Private ReadOnly Property DatabaseListFile() As String
        Get
            ' The list file sits beside the application, so one list serves every user of this
            ' installation.
            Return IO.Path.Combine(App.Path, "Databases.xml")
        End Get
    End Property

    Private Property SelectedDBRow() As DataRow
        Get
            ' Looks the row up by primary key using the drop-down value; any error, such as no
            ' value or no key match, is swallowed and the getter returns Nothing, which every
            ' caller checks for.
            Try
                Return dsDatabases.Databases.Rows.Find(mcbDatabases.Value)
            Catch
            End Try
        End Get
        Set(ByVal Value As DataRow)
            ' Selection is stored as the row's Index key, not the row itself, so the getter can
            ' find it again after the table changes.
            mcbDatabases.Value = Value.Item("Index")
        End Set
    End Property

    Private Property Status() As String
        Get
            Return Me.StatusBarForm.Text
        End Get
        Set(ByVal Value As String)
            Me.StatusBarForm.Text = Value
            ' DoEvents lets the status bar repaint while long work runs on the UI thread, so each
            ' status change shows right away.
            Application.DoEvents()
        End Set
    End Property

#End Region

#Region " Initialization "

    Private Sub _Initialize()
        ' Runs from the constructor, so the list and the drop-down are filled before Load reads
        ' the row count for /HIDE.
        Me.pLoadDBList()

    End Sub

    Private Sub _Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Args() As String = Environment.GetCommandLineArgs()
        Dim Arg As String
        Dim ex As Exception

        Try
            For Each Arg In Args
                ' The match is exact and case-sensitive, and the silent launch only happens when
                ' the list has exactly one row; with zero or several rows the form stays visible
                ' so the user can choose.
                If Arg.Equals("/HIDE") And dsDatabases.Databases.Count = 1 Then
                    Me.Visible = False
                    ' If the launch cancels, pOpenBRIROTEC sets Visible back to True on most of
                    ' its exit paths, so the user sees why.
                    Me.pOpenBRIROTEC()
                End If
            Next
        Catch ex
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub _Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
        Catch
        End Try
    End Sub
#End Region

#Region " Private Subs and Functions "

    Private Sub pLoadDBList()
        ' Fallback used only when no list file exists yet: a Backend.mdb in the backend folder
        ' read from the registry becomes a single row captioned Default.
        Dim CurBackendDB As String = IO.Path.Combine(BRIROTECRegistry.BackendPath, "Backend.mdb")
        Dim Row As DataRow
        Dim PreSelectedRow As Integer

        Try
            If File.Exists(DatabaseListFile) Then
                ' Clearing first keeps ReadXml from merging into rows that are already loaded when
                ' this runs again after a removal.
                Me.dsDatabases.Clear()
                dsDatabases.ReadXml(DatabaseListFile)

                For Each Row In dsDatabases.Databases.Rows
                    ' IsMissing is recomputed on every load from the file system, so the value
                    ' saved in the XML is never relied on.
                    If Not File.Exists(Row.Item("Path").ToString) Then
                        Row.Item("IsMissing") = True
                    Else
                        Row.Item("IsMissing") = False
                    End If
                    ' If several rows carry Selected, the last one read wins; PreSelectedRow holds
                    ' its Index key.
                    If CBool(Row.Item("Selected")) Then
                        PreSelectedRow = CInt(Row.Item("Index"))
                    End If
                Next
            ElseIf File.Exists(CurBackendDB) Then
                Row = dsDatabases.Databases.NewRow
                Row.Item("Caption") = "Default"
                Row.Item("Path") = CurBackendDB
                Row.Item("Selected") = True
                Row.Item("IsMissing") = False
                dsDatabases.Databases.Rows.Add(Row)
            End If
            Try
                ' Nothing for an Integer is 0, so a preselected Index of 0 takes the second
                ' branch, which picks the first row of the table instead. Errors while setting the
                ' value are swallowed and leave the drop-down as it was.
                If Me.dsDatabases.Databases.Rows.Count > 0 And PreSelectedRow <> Nothing Then
                    Me.mcbDatabases.Value = PreSelectedRow
                ElseIf Me.dsDatabases.Databases.Rows.Count > 0 And PreSelectedRow = Nothing Then
                    Me.mcbDatabases.Value = Me.dsDatabases.Databases.Rows(0).Item("Index")
                End If
            Catch
            End Try

            mcbDatabases.DroppedDown = True
            mcbDatabases.DroppedDown = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Or evaluates both sides, but the Else branch only runs when a row was found, so
            ' reading its path is reached only with a row. OK stays enabled only when a row is
            ' selected, the drop-down shows text and the backend file exists.
            If Me.SelectedDBRow Is Nothing Or Me.mcbDatabases.Text = String.Empty Then btnOk.Enabled = False Else btnOk.Enabled = File.Exists(SelectedDBRow.Item("Path").ToString)
        End Try
    End Sub

    Private Sub pSaveDBList()
        ' Exactly one row ends up flagged Selected, the current one; with nothing selected the old
        ' flags are written unchanged.
        If Me.SelectedDBRow IsNot Nothing Then
            For Each Row As DataRow In Me.dsDatabases.Databases.Rows
                Row.Item("Selected") = False
            Next
            Me.SelectedDBRow.Item("Selected") = True
        End If

        ' Writes every row, including the recomputed IsMissing values, back to the list file.
        dsDatabases.WriteXml(DatabaseListFile)

    End Sub

    Private Function pIsDatabaseUpdated() As Boolean
        Try
            ' The same pattern as the other helpers: point the shared object at the selected
            ' backend and the workgroup file, then ask it. After a caught error the function falls
            ' through and returns False, so callers treat any failure as not up to date.
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            Return _Database.IsCurrent
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function pIsDatabaseRegistered() As Boolean
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' After a caught error this returns False, which the launch treats as not registered.
            Return _Database.IsRegistered
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function pIsDatabaseDemo() As Boolean
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' After a caught error this returns False, so the launch clears the demo flag.
            Return _Database.IsDemo
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function pDatabaseExistsInList(ByVal Path As String) As Boolean
        For Each Row As DataRow In Me.dsDatabases.Databases.Rows
            ' An exact, case-sensitive string comparison; when no row matches, the loop ends and
            ' the function returns False.
            If Path.Equals(Row.Item("Path")) Then Return True
        Next
    End Function

    ''' <summary>
    ''' There is no Try here. Errors reach the Catch in pOpenBRIROTEC and cancel the launch.
    ''' </summary>
    Private Function pPrior274() As Boolean
        ' Reads the stored version of the selected backend. A True result makes pOpenBRIROTEC skip
        ' the update, registration, demo and license checks and go straight to starting the
        ' runtime.
        If _Database Is Nothing Then _Database = New Database
        _Database.BackendDB = SelectedDBRow.Item("Path").ToString
        _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
        Dim strVersion As String = _Database.DatabaseVersion

        Return PTPADO.IsOlderVersion(strVersion, "2.74")

    End Function

    Private Sub pCreateDatabase()
        Dim intNewDB As Integer
        Dim Cur As Cursor
        Dim strStatusText As String
        Dim Row As DataRow
        ' New databases go under a Data folder inside the frontend folder, which is created on
        ' first use.
        Dim strDataPath As String = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Data")

        Try
            If Not Directory.Exists(strDataPath) Then Directory.CreateDirectory(strDataPath)
            'Pick a new directory.
            Dim strCompanyDB As String = IO.Path.Combine(strDataPath, "COMPANYDB")
            If Directory.Exists(strCompanyDB) Then
                ' intNewDB starts at 0, so when COMPANYDB is taken the next tries are COMPANYDB_0,
                ' COMPANYDB_1 and so on. Example: with COMPANYDB and COMPANYDB_0 present, the loop
                ' tries COMPANYDB_1 and creates it if it is free.
                strCompanyDB = IO.Path.Combine(strDataPath, "COMPANYDB_" & intNewDB.ToString)
                While Directory.Exists(strCompanyDB)
                    intNewDB += 1
                    strCompanyDB = IO.Path.Combine(strDataPath, "COMPANYDB_" & intNewDB.ToString)
                End While
                Directory.CreateDirectory(strCompanyDB)
            Else
                Directory.CreateDirectory(strCompanyDB)
            End If
            Application.DoEvents()

            ' strDataPath now keeps the folder created above, so it can be removed later if it
            ' stays empty and is not the folder finally used.
            strDataPath = strCompanyDB
            'Prompt for new database path.
            If _Database Is Nothing Then _Database = New Database
            ' On cancel, the pre-created folder is deleted only when it holds no files or
            ' subfolders, and the path returned by the prompt is cleaned up the same way when it
            ' differs.
            If Not _Database.GetNewDatabasePath(Me, strCompanyDB) Then
                If Directory.GetDirectories(strDataPath).GetLength(0) = 0 And Directory.GetFiles(strDataPath).GetLength(0) = 0 Then Directory.Delete(strDataPath)
                If Not strDataPath.Equals(strCompanyDB) Then
                    If Directory.GetDirectories(strCompanyDB).GetLength(0) = 0 And Directory.GetFiles(strCompanyDB).GetLength(0) = 0 Then Directory.Delete(strCompanyDB)
                End If
                _Database = Nothing
                Return
            Else
                ' After a confirmed choice of another location, the unused pre-created folder is
                ' removed if it is still empty.
                If Not strDataPath.Equals(strCompanyDB) Then
                    If Directory.GetDirectories(strDataPath).GetLength(0) = 0 And Directory.GetFiles(strDataPath).GetLength(0) = 0 Then Directory.Delete(strDataPath)
                End If
            End If

            ' The cursor and status text are saved before the form is disabled, so the failure
            ' branch can put them back; the Finally block also re-enables the form and resets
            ' cursor and status on every exit.
            Cur = Me.Cursor
            Me.Cursor = Cursors.WaitCursor
            strStatusText = Status
            Me.Status = "Extracting new database..."
            Me.Enabled = False
            'Extract Require files to new path.
            If Not _Database.ExtractNewDatabase(Me.Owner, strCompanyDB) Then
                ' Extraction failed: the UI is restored, the shared object dropped and the user
                ' told; no row is added.
                Me.Enabled = True
                Me.Status = strStatusText
                Me.Cursor = Cur
                _Database = Nothing
                MessageBox.Show("Unable to create the database.")
                Return
            End If
            'Add Row
            If SelectedDBRow IsNot Nothing Then SelectedDBRow.Item("Selected") = False
            ' The new row points at Backend.mdb inside the chosen folder and becomes the
            ' selection; an empty folder name falls back to the caption Default.
            Row = dsDatabases.Databases.NewRow
            Row.Item("Caption") = IO.Path.GetFileName(strCompanyDB)
            If Row.Item("Caption").ToString.Length = 0 Then Row.Item("Caption") = "Default"
            Row.Item("Path") = IO.Path.Combine(strCompanyDB, "Backend.mdb")
            Row.Item("Selected") = True
            dsDatabases.Databases.Rows.Add(Row)
            SelectedDBRow = Row
            'add database to list.
            Application.DoEvents()
            ' Saving here writes the new row and moves the Selected flag to it, so the next start
            ' preselects it.
            Me.pSaveDBList()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Enabled = True
            ' The status is cleared rather than restored, including after a successful extraction.
            Status = ""
            Me.Cursor = Cur
        End Try

    End Sub

    Private Sub pOpenExistingDatabase()
        Dim Row As DataRow
        ' The folder browse starts in Data, or in the frontend folder itself when Data does not
        ' exist.
        Dim strCompanyDB As String = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Data")

        If Not Directory.Exists(strCompanyDB) Then strCompanyDB = Directory.GetParent(strCompanyDB).FullName
        If _Database Is Nothing Then _Database = New Database
        ' A cancelled prompt leaves the list unchanged.
        If Not _Database.GetExistingDatabasePath(Me, strCompanyDB) Then Return
        ' The duplicate check compares the full Backend.mdb path exactly, so the same file written
        ' with different letter case or separators is not seen as a duplicate.
        If pDatabaseExistsInList(IO.Path.Combine(strCompanyDB, "Backend.mdb")) Then
            MessageBox.Show("This database already exists in the list.", "Existing Database", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.DoEvents()
        Else
            'Add Row
            Row = dsDatabases.Databases.NewRow
            Row.Item("Caption") = IO.Path.GetFileName(strCompanyDB)
            If Row.Item("Caption").ToString.Length = 0 Then Row.Item("Caption") = "Default"
            ' The row assumes the chosen folder holds a Backend.mdb; whether it exists is checked
            ' later through IsMissing, the OK button and the launch.
            Row.Item("Path") = IO.Path.Combine(strCompanyDB, "Backend.mdb")
            Row.Item("Selected") = True
            dsDatabases.Databases.Rows.Add(Row)
            SelectedDBRow = Row
            'add database to list.
            Application.DoEvents()
            Me.pSaveDBList()
        End If
    End Sub

    Private Sub pInstallDemoDatabase()
        Dim Cur As Cursor
        Dim strStatusText As String
        Dim Row As DataRow
        ' Follows the same steps as pCreateDatabase, using DEMO, DEMO_0, DEMO_1 and so on as
        ' folder names and extracting the demo database.
        Dim strDataPath As String = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Data")
        Dim intNewDB As Integer

        Try
            If Not Directory.Exists(strDataPath) Then Directory.CreateDirectory(strDataPath)
            'Pick a new directory.
            Dim strDemoDB As String = IO.Path.Combine(strDataPath, "DEMO")
            If Directory.Exists(strDemoDB) Then
                ' intNewDB starts at 0, so the first fallback name is DEMO_0.
                strDemoDB = IO.Path.Combine(strDataPath, "DEMO_" & intNewDB.ToString)
                While Directory.Exists(strDemoDB)
                    intNewDB += 1
                    strDemoDB = IO.Path.Combine(strDataPath, "DEMO_" & intNewDB.ToString)
                End While
                Directory.CreateDirectory(strDemoDB)
            Else
                Directory.CreateDirectory(strDemoDB)
            End If
            Application.DoEvents()

            strDataPath = strDemoDB
            'Prompt for new database path.
            If _Database Is Nothing Then _Database = New Database
            ' On cancel, empty folders are removed as in pCreateDatabase and the shared object is
            ' dropped.
            If Not _Database.GetNewDatabasePath(Me, strDemoDB) Then
                If Directory.GetDirectories(strDataPath).GetLength(0) = 0 And Directory.GetFiles(strDataPath).GetLength(0) = 0 Then Directory.Delete(strDataPath)
                If Not strDataPath.Equals(strDemoDB) Then
                    If Directory.GetDirectories(strDemoDB).GetLength(0) = 0 And Directory.GetFiles(strDemoDB).GetLength(0) = 0 Then Directory.Delete(strDemoDB)
                End If
                _Database = Nothing
                Return
            Else
                If Not strDataPath.Equals(strDemoDB) Then
                    If Directory.GetDirectories(strDataPath).GetLength(0) = 0 And Directory.GetFiles(strDataPath).GetLength(0) = 0 Then Directory.Delete(strDataPath)
                End If
            End If

            ' Cursor, status and enabled state are saved here and restored on failure and in
            ' Finally.
            Cur = Me.Cursor
            Me.Cursor = Cursors.WaitCursor
            strStatusText = Status
            Me.Status = "Extracting demo database..."
            Me.Enabled = False
            'Extract Demo DB files to new path.
            If Not _Database.ExtractDemoDatabase(Me.Owner, strDemoDB) Then
                ' Extraction failed: the UI is restored and no row is added.
                Me.Enabled = True
                Me.Status = strStatusText
                Me.Cursor = Cur
                _Database = Nothing
                MessageBox.Show("Unable to create the database.")
                Return
            End If
            'Add Row
            If SelectedDBRow IsNot Nothing Then SelectedDBRow.Item("Selected") = False
            ' The caption is the folder name with no Default fallback, and the new row becomes the
            ' selection before the list is saved.
            Row = dsDatabases.Databases.NewRow
            Row.Item("Caption") = IO.Path.GetFileName(strDemoDB)
            Row.Item("Path") = IO.Path.Combine(strDemoDB, "Backend.mdb")
            Row.Item("Selected") = True
            dsDatabases.Databases.Rows.Add(Row)
            SelectedDBRow = Row
            'add database to list.
            Application.DoEvents()
            Me.pSaveDBList()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Enabled = True
            Me.Status = ""
            Me.Cursor = Cur
        End Try
    End Sub

    Private Sub pShowDatabaseVersion()
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' The backend version is read through a new OleDb connection built from the backend
            ' path set on the line above, shown next to the frontend version in one message.
            MessageBox.Show("Frontend Version: " & PTPADO.FrontEndVersion & Chr(13) & Chr(10) & "Backend Version: " & PTPADO.DatabaseVersion(New Data.OleDb.OleDbConnection(App.ConnectionString(_Database.BackendDB))), "Version Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Function pRegisterDatabase() As Boolean
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' After a caught error the function returns False, which the launch treats as a failed
            ' registration and cancels.
            Return _Database.RegisterDatabase(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub pCompactRepairDatabase()
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' Works on the selected row's file; errors are only shown, and the list is not
            ' reloaded afterwards.
            _Database.CompactRepair()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub pRemoveDatabase()
        Dim result As DialogResult

        ' Removal only takes the row out of the list; the database files on disk are left as they
        ' are.
        If Me.SelectedDBRow Is Nothing Then Exit Sub
        result = MessageBox.Show("Are you sure you want to remove the selected database?", "Confirm Remove", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            ' The row is removed and the drop-down cleared before saving, then reloading
            ' recomputes IsMissing and picks a new selection, falling back to the first row.
            dsDatabases.Databases.Rows.Remove(Me.SelectedDBRow)
            mcbDatabases.Value = Nothing
            mcbDatabases.Clear()
            Me.pSaveDBList()
            Me.pLoadDBList()
        End If
    End Sub

    Private Sub pResetDatabaseList()
        Dim result As DialogResult

        result = MessageBox.Show("Are you sure you want to reset the database list?", "Confirm Reset", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            ' Only the list is emptied and saved. Because the list file still exists afterwards,
            ' the next load reads an empty list and does not re-add the Default backend row.
            dsDatabases.Clear()
            Me.mcbDatabases.Clear()
            Me.pSaveDBList()
        End If
    End Sub

    Private Sub pRenameDatabase()
        Dim dlgCap As DBCaptionDialog

        If Me.SelectedDBRow Is Nothing Then Exit Sub
        dlgCap = New DBCaptionDialog
        ' The dialog is seeded with the current caption and only an OK result writes the edit
        ' back.
        dlgCap.DBListItemCaption = Me.SelectedDBRow.Item("Caption").ToString
        If dlgCap.ShowDialog(Me) = DialogResult.OK Then
            Me.SelectedDBRow.Item("Caption") = dlgCap.DBListItemCaption
            Me.mcbDatabases.Value = mcbDatabases.Value
            Me.pSaveDBList()
        End If
        ' The dialog is disposed whether or not OK was pressed.
        dlgCap.Dispose()
    End Sub

    Private Sub pReApplyDatabaseUpdate()
        Try
            Dim dlg As New DBUpdatesDialog

            ' The dialog is opened with this version already filled in; on OK the update runs with
            ' whatever Version the dialog then holds.
            dlg.Version = "313"

            If dlg.ShowDialog(Me) = DialogResult.OK Then
                Application.DoEvents()
                If MessageBox.Show("Are you sure you want to re-apply this update?" & Environment.NewLine & "WARNING: This may cause undesired results and should only be applied if instructed to do so!" & Environment.NewLine & "IMPORTANT: Make sure you have a complete backup of your Project Tracker Pro database & files.", "Confirm Update", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Application.DoEvents()
                    If _Database Is Nothing Then _Database = New Database
                    _Database.BackendDB = SelectedDBRow.Item("Path").ToString
                    ' The registry's backend folder is pointed at the selected database before the
                    ' update runs, and it keeps that value afterwards.
                    BRIROTECRegistry.BackendPath = IO.Path.GetDirectoryName(_Database.BackendDB)
                    _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
                    ' The second argument is passed as True for this re-apply path; a False result
                    ' shows the library's failure message.
                    If Not _Database.Update(dlg.Version, True) Then
                        MessageBox.Show(_Database.FailedMessage)
                        Application.DoEvents()
                    End If
                End If
            End If
            ' The dialog is disposed whether or not it was confirmed with OK.
            dlg.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub pResetLinkPath()
        Try
            ' Works on the frontend file rather than the selected backend, so it does not depend
            ' on the list selection.
            Dim strDB As String = BRIROTECRegistry.FrontendPath & "\FrontEnd.mde"
            ' Resets the LastLinkPath setting in the frontend's Settings table to the root of
            ' drive C.
            Dim cmd As New Data.OleDb.OleDbCommand("UPDATE Settings SET [SettingValue] = 'C:\' WHERE ([SettingName]='LastLinkPath')", New Data.OleDb.OleDbConnection(App.ConnectionString(strDB)))

            Try
                cmd.Connection.Open()
                cmd.ExecuteNonQuery()
                MessageBox.Show("The link path has been successfully reset.", "Reset Successful")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                ' The connection is closed on every path, including a failed Open or query.
                If cmd.Connection.State <> ConnectionState.Closed Then cmd.Connection.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Function pUpdateDatabase() As Boolean
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' A False result shows the library's failure message and falls through to return
            ' False; only a successful update returns True.
            If Not _Database.Update Then
                MessageBox.Show(_Database.FailedMessage)
                Application.DoEvents()
            Else
                '[DATABASE UPDATED]
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function pIsLocalLicenseValid() As Boolean
        Try
            If _Database Is Nothing Then _Database = New Database
            ' Only the workgroup file is set; the license counts come from it and not from the
            ' selected backend.
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            ' A workstation passes when a license is still free, or when all are used but this
            ' machine is already one of the licensed ones. Example: with 5 licenses and 5 used,
            ' the result depends on whether this machine name is registered.
            If _Database.LicenseCount > _Database.UsedLicenseCount Then Return True
            If _Database.LicenseCount <= _Database.UsedLicenseCount And _Database.IsWorkstationLicensed(Environment.MachineName) Then Return True
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub pCustomReports()
        Try
            If _Database Is Nothing Then _Database = New Database
            _Database.BackendDB = SelectedDBRow.Item("Path").ToString
            _Database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
            _Database.CustomReports(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub pOpenBRIROTEC()
        ' The runtime executable path comes from the registry; the frontend and workgroup files
        ' are expected in the frontend folder.
        Dim AccessApplication As String = BRIROTECRegistry.MSAccessFile
        Dim Frontend As String = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Frontend.mde")
        Dim SecurityFile As String = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")
        Dim msg As String
        Dim Ex As Exception
        ' Cancel only matters in the Finally of the last step: it stops the list save and the
        ' close timer. The Returns before that step leave the method directly.
        Dim Cancel As Boolean
        Dim Proc As New Process

        Try
            ' Each prerequisite file check has its own Try; a missing file shows a message and
            ' ends the launch before anything is changed.
            If Not File.Exists(AccessApplication) Then
                msg = "The Microsoft Access Runtime was not found on your PC." & Chr(13) & Chr(10) & "Please run the Access Runtime Setup file from the support directory on your Project Tracker Pro CD-ROM."
                MessageBox.Show(msg, "Missing Runtime Files", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.DoEvents()
                Cancel = True
                Return
            End If
        Catch
        End Try

        Try
            If Not File.Exists(Frontend) Then
                msg = "Unable to locate the main Project Tracker Pro Access application 'FrontEnd.mde'." & Chr(13) & Chr(10) & "Please manually restore a backup from you backup folder in the Project Tracker Pro directory."
                MessageBox.Show(msg, "Missing Runtime Files", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.DoEvents()
                Cancel = True
                Return
            End If
        Catch
        End Try

        Try
            If Not File.Exists(SecurityFile) Then
                msg = "Unable to locate the Project Tracker Pro Access security file 'Project Tracker Pro.mdw'." & Chr(13) & Chr(10) & "Please manually restore a backup from you backup folder in the Project Tracker Pro directory."
                MessageBox.Show(msg, "Missing Runtime Files", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.DoEvents()
                Cancel = True
                Return
            End If
        Catch
        End Try

        Try
            Cursor = Cursors.WaitCursor
            Status = "Loading..."
            ' With no selected row the form is made visible, so a /HIDE start falls back to the
            ' picker.
            If SelectedDBRow Is Nothing Then
                Visible = True
                Application.DoEvents()
                Cursor = Cursors.Default
                Status = ""
                Cancel = True
                Return
            End If
        Catch Ex
            MessageBox.Show(Ex.Message, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.DoEvents()
            Cancel = True
            Return
        End Try

        Try
            ' A missing backend file shows its path and ends the launch; otherwise the registry's
            ' backend folder is updated before the version checks.
            If Not File.Exists(SelectedDBRow.Item("Path").ToString) Then
                MessageBox.Show("Unable to locate the database:" & Chr(13) & Chr(10) & SelectedDBRow.Item("Path").ToString, "Missing Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Application.DoEvents()
                Visible = True
                Application.DoEvents()
                Cursor = Cursors.Default
                Status = ""
                Cancel = True
                Return
            Else
                BRIROTECRegistry.BackendPath = IO.Path.GetDirectoryName(Me.SelectedDBRow.Item("Path").ToString)
            End If
        Catch Ex
            MessageBox.Show(Ex.Message, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.DoEvents()
            Cancel = True
            Return
        End Try

        Try
            ' Backends older than the version checked in pPrior274 skip every check in this block
            ' and go straight to the launch step.
            If Not pPrior274() Then
                ' Declining the update, or a failed update, ends the launch with the form visible.
                If Not pIsDatabaseUpdated() Then
                    msg = "This database has not been updated to the latest version." & Chr(13) & Chr(10) & "Would you like to update it?"
                    If MessageBox.Show(msg, "Database Not Updated", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        Application.DoEvents()
                        If Not pUpdateDatabase() Then
                            Visible = True
                            Application.DoEvents()
                            Cursor = Cursors.Default
                            Status = ""
                            Cancel = True
                            Return
                        End If
                    Else
                        Visible = True
                        Application.DoEvents()
                        Cursor = Cursors.Default
                        Status = ""
                        Cancel = True
                        Return
                    End If
                End If

                ' And evaluates both sides, so IsCurrent is read even when the database is
                ' registered; the prompt only appears for an unregistered database that is up to
                ' date.
                If Not pIsDatabaseRegistered() And _Database.IsCurrent Then
                    msg = "This database has not been registered with the current system." & Chr(13) & Chr(10) & "Would you like to register it now?" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "NOTE: You will need your current registration information." & Chr(13) & Chr(10) & "If you do not have your information, please email us with your contact info at support@vendor.example"
                    If MessageBox.Show(msg, "Database Not Registered", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        Application.DoEvents()
                        If Not pRegisterDatabase() Then
                            Visible = True
                            Application.DoEvents()
                            Cursor = Cursors.Default
                            Status = ""
                            Cancel = True
                            Return
                        End If
                    Else
                        Visible = True
                        Application.DoEvents()
                        Cursor = Cursors.Default
                        Status = ""
                        Cancel = True
                        Return
                    End If
                End If

                ' A non-demo backend clears the registry demo flag; a demo backend leaves the flag
                ' as it already was.
                If Not pIsDatabaseDemo() Then BRIROTECRegistry.DemoMode = False

                If BRIROTECRegistry.DemoMode Then
                    ' The trial runs for 90 days from the registry install date. Days keeps only
                    ' whole days and 1 is added, so with 10.5 days left the message says 11.
                    If Not Now() > BRIROTECRegistry.InstallDate.AddDays(90) Then
                        msg = "You have " & (BRIROTECRegistry.InstallDate.AddDays(90) - Now()).Days + 1 & " days left for the trial."
                        MessageBox.Show(msg, "Project Tracker Pro Demo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Application.DoEvents()
                    Else
                        msg = "Your 90 trial period has expired." & Chr(13) & Chr(10) & "You may create or open any registered database to continue." & Chr(13) & Chr(10) & "To purchase Project Tracker Pro, please email us at sales@vendor.example"
                        MessageBox.Show(msg, "Project Tracker Pro Demo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Application.DoEvents()
                        Visible = True
                        Application.DoEvents()
                        Cursor = Cursors.Default
                        Status = ""
                        Cancel = True
                        Return
                    End If
                End If

                ' This check runs for demo and registered backends alike.
                If Not pIsLocalLicenseValid() Then
                    msg = "You have exceeded the number of workstations that can connect to this database."
                    MessageBox.Show(msg, "Project Tracker Pro", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Visible = True
                    Application.DoEvents()
                    Cursor = Cursors.Default
                    Status = ""
                    Cancel = True
                    Return
                End If
                Status = "Loading..."
                If pIsDatabaseDemo() Then 'Demo
                    BRIROTECRegistry.CurrentMonday = #3/7/2005#
                Else
                    ' Weekday with Monday as the first day gives 1 for Monday up to 7 for Sunday,
                    ' so subtracting one less than that goes back to Monday. Example: Wednesday
                    ' gives 3, minus 2 days. The time of day is kept.
                    BRIROTECRegistry.CurrentMonday = Now() - New TimeSpan(Weekday(Now(), FirstDayOfWeek.Monday) - 1, 0, 0, 0)
                End If
            End If
        Catch Ex
            ' Any error in the checks, including one raised by pPrior274, shows here and returns
            ' the form to the picker.
            MessageBox.Show(Ex.Message, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.DoEvents()
            Visible = True
            Application.DoEvents()
            Cursor = Cursors.Default
            Status = ""
            Cancel = True
            Return
        End Try

        Try
            Proc.StartInfo.FileName = AccessApplication
            ' The backend folder is written to the registry again right before the runtime starts.
            BRIROTECRegistry.BackendPath = IO.Path.GetDirectoryName(Me.SelectedDBRow.Item("Path").ToString)
            ' Starts the runtime with the frontend file, the workgroup security file and fixed
            ' logon arguments, each path in quotes so spaces survive.
            Proc.StartInfo.Arguments = " /RUNTIME """ & Frontend & """ /WrkGrp """ & SecurityFile & """ /User SysAdmin /Pwd YOUR_PASSWORD"
            Proc.Start()
            Application.DoEvents()
        Catch Ex
            MessageBox.Show(Ex.Message, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.DoEvents()
            Cancel = True
            Return
        Finally
            Cursor = Cursors.Default
            Status = ""
            ' Only a launch with no cancelled step saves the list, which keeps the current row as
            ' the next preselection, and starts the close timer. A Return from the Catch above
            ' still runs this block, but with Cancel set.
            If Not Cancel Then
                Me.pSaveDBList()
                ' Closing from a 1 ms timer lets the click or Load handler that called this method
                ' return first; the form then closes from the message loop.
                _CloseTimer = New Timer With {.Interval = 1, .Enabled = True}
            End If
        End Try
    End Sub

#End Region

#Region " Form Events "

    Private Sub DatabasesMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatabasesMenu.Popup
        If SelectedDBRow Is Nothing Then
            SelectedDatabaseMenu.Enabled = False
        Else
            ' The selected-database submenu is enabled only when its backend file exists on disk.
            SelectedDatabaseMenu.Enabled = File.Exists(SelectedDBRow.Item("Path").ToString)
        End If

        ' The list submenu needs a selected row, so it is disabled when the list is empty.
        DatabaseListMenu.Enabled = SelectedDBRow IsNot Nothing

    End Sub

    Private Sub mniExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniExit.Click
        Application.DoEvents()
        Application.Exit()
    End Sub

    Private Sub mniCreateNewDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniCreateNewDB.Click
        Application.DoEvents()
        Me.pCreateDatabase()
    End Sub

    Private Sub mniOpenExistingDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniOpenExistingDB.Click
        Application.DoEvents()
        Me.pOpenExistingDatabase()
    End Sub

    Private Sub mniInstallDemoDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniInstallDemoDB.Click
        Application.DoEvents()
        Me.pInstallDemoDatabase()
    End Sub

    Private Sub mniRegisterDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniRegisterDB.Click
        Application.DoEvents()
        Me.pRegisterDatabase()
    End Sub

    Private Sub mniDBVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniDBVersion.Click
        Application.DoEvents()
        Me.pShowDatabaseVersion()
    End Sub

    Private Sub mniRenameDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniRenameDB.Click
        Application.DoEvents()
        Me.pRenameDatabase()
    End Sub

    Private Sub mniRemoveDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniRemoveDB.Click
        Application.DoEvents()
        Me.pRemoveDatabase()
    End Sub

    Private Sub mniClearDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniClearDB.Click
        Application.DoEvents()
        Me.pResetDatabaseList()
    End Sub

    Private Sub mniCustomReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniCustomReports.Click
        Application.DoEvents()
        Me.pCustomReports()
    End Sub

    Private Sub mniCompactRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniCompactRepair.Click
        Application.DoEvents()
        Me.pCompactRepairDatabase()
    End Sub

    Private Sub mniReApplyDBUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniReApplyDBUpdate.Click
        Application.DoEvents()
        Me.pReApplyDatabaseUpdate()
    End Sub

    Private Sub mniResetLinkPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mniResetLinkPath.Click
        Application.DoEvents()
        pResetLinkPath()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel goes through the Exit menu item, so both end the whole application.
        mniExit.PerformClick()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Application.DoEvents()
        Try
            ' Errors that escape the launch show a message and then end the whole application.
            Me.pOpenBRIROTEC()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try
    End Sub

    Private Sub mcbDatabases_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mcbDatabases.ValueChanged
        ' Uses the same rule as the end of pLoadDBList, so the OK button follows every change of
        ' selection.
        If SelectedDBRow Is Nothing Or mcbDatabases.Text = String.Empty Then btnOk.Enabled = False Else btnOk.Enabled = File.Exists(SelectedDBRow.Item("Path").ToString)
    End Sub

#End Region

#Region " Database Events "

    Private Sub _Database_ExtractProgress(ByVal FileName As String, ByVal Position As Integer, ByVal Total As Integer, ByRef Cancel As Boolean) Handles _Database.ExtractProgress
        ' Shows the running count of extracted files, for example Extracting: 3 | 10.
        Me.Status = "Extracting: " & Position.ToString & " | " & Total.ToString
    End Sub

    Private Sub _Database_ExtractEntryProgress(ByVal FileName As String, ByVal FileLength As Integer, ByVal Position As Integer, ByRef Cancel As Boolean) Handles _Database.ExtractEntryProgress

    End Sub

    Private Sub _Database_UpdateProgress(ByVal StatusText As String) Handles _Database.UpdateProgress
        ' Passes the library's update step text straight to the status bar.
        Me.Status = StatusText
    End Sub

    Private Sub _Database_VisibleChange(ByVal Value As Boolean) Handles _Database.VisibleChange
        ' Lets the library hide or show the launcher; DoEvents makes the change visible at once.
        Me.Visible = Value
        Application.DoEvents()
    End Sub

#End Region

#Region " _CloseTimer Events "

    Private Sub _CloseTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CloseTimer.Tick
        ' The timer is stopped first so it cannot tick again while the form is closing.
        _CloseTimer.Stop()
        Me.Close()
    End Sub

#End Region

End Class
