' Wraps an Access backend database for a Windows Forms host, reaching it through an OLE DB
' connection string built from the system and backend paths. Its properties build a fresh
' connection on each read to report version, registration, demo state and seat counts. Its methods
' prompt for folders holding Backend.mdb, unpack a bundled new or demo database from an embedded
' zip, compact the backend through the Jet engine, and run schema updates. SystemDB and BackendDB
' must be set before any database member is used, since every connection and dialog takes them.
' Progress from the zip helper and the updater is re-raised as this class's own events.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Class Database

    ''' <summary>
    ''' Replaced on each extraction; WithEvents so its progress events reach the forwarding handlers
    ''' at the end of the class.
    ''' </summary>
    Private WithEvents _BRIROTECZip As BRIROTECZip
    ''' <summary>
    ''' Recreated on each Update call; its status and visibility events are forwarded to this
    ''' class's listeners.
    ''' </summary>
    Private WithEvents _Update As Update
    Private _BackendDB As String
    Private _SystemDB As String
    ''' <summary>
    ''' Written only when an update fails or throws, and never cleared by a later successful update.
    ''' </summary>
    Private _FailedMessage As String

    Public ReadOnly Property FailedMessage As String
        Get
            Return _FailedMessage
        End Get
    End Property

    Public Property BackendDB As String
        Get
            Return _BackendDB
        End Get
        Set(value As String)
            _BackendDB = value
        End Set
    End Property

    Public Property SystemDB As String
        Get
            Return _SystemDB
        End Get
        Set(value As String)
            _SystemDB = value
        End Set
    End Property

    Public Shared ReadOnly Property LibraryVersion As String
        Get
            ' Fixed version string of this library; IsCurrent compares against the same literal
            ' rather than reading this property.
            Return "3.50"
        End Get
    End Property

    Public ReadOnly Property DatabaseVersion As String
        Get
            ' Builds a new connection object on every read and hands it to PTPADO, so nothing is
            ' cached between reads.
            Return PTPADO.DatabaseVersion(New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB)))
        End Get
    End Property

    Public ReadOnly Property IsCurrent As Boolean
        Get
            ' Reads DatabaseVersion, so each check queries the database again before
            ' PTPADO.IsNewerVersion compares it with 3.50.
            Return PTPADO.IsNewerVersion(DatabaseVersion, "3.50")
        End Get
    End Property

    Public ReadOnly Property IsRegistered As Boolean
        Get
            Return PTPADO.IsRegistered(New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB)))
        End Get
    End Property

    Public ReadOnly Property IsDemo As Boolean
        Get
            Return PTPADO.IsDemo(New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB)))
        End Get
    End Property

    ''' <summary>
    ''' As the class's default property, db("NAME") calls this. It counts tblWorkstations rows whose
    ''' Name matches and returns True for one or more, so duplicate rows still give True.
    ''' </summary>
    Default Public ReadOnly Property IsWorkstationLicensed(workstation As String) As Boolean
        Get
            Dim num As Integer
            Dim cmd As OleDbCommand = Nothing
            Dim conn As OleDbConnection = Nothing

            Dim sql As String = "SELECT Count([ID]) AS Seat FROM tblWorkstations WHERE [Name]=?"

            Try
                conn = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
                cmd = New OleDbCommand(sql, conn)
                ' OLE DB binds ? markers by position, so the parameter name is not matched; a null
                ' workstation is sent as an empty string.
                cmd.Parameters.AddWithValue("@Name", If(workstation, String.Empty))

                conn.Open()
                Dim o As Object = cmd.ExecuteScalar()
                ' num stays 0 when ExecuteScalar returns Nothing, which then reads as not
                ' licensed.
                If o IsNot Nothing Then
                    num = CInt(o)
                End If
                Return CInt(num) > 0

            Catch ex As Exception
                Throw ex
            Finally
                ' Cleanup errors are swallowed so they never replace the returned value or the
                ' rethrown exception.
                Try
                    If Not IsNothing(cmd) Then
                        cmd.Dispose()
                        cmd = Nothing
                    End If

                    If Not IsNothing(conn) Then
                        conn.Close()
                        conn.Dispose()
                        conn = Nothing
                    End If
                Catch
                End Try
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Every row in tblWorkstations counts as one used seat, whatever its name.
    ''' </summary>
    Public ReadOnly Property UsedLicenseCount As Integer
        Get
            Dim num As Integer
            Dim cmd As OleDbCommand = Nothing
            Dim conn As OleDbConnection = Nothing

            Dim sql As String = "SELECT Count([ID]) AS Seats FROM tblWorkstations"

            Try
                conn = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
                cmd = New OleDbCommand(sql, conn)

                conn.Open()
                Dim o As Object = cmd.ExecuteScalar()
                If o IsNot Nothing Then
                    num = CInt(o)
                End If
                Return num

            Catch ex As Exception
                Throw ex
            Finally
                Try
                    If Not IsNothing(cmd) Then
                        cmd.Dispose()
                        cmd = Nothing
                    End If

                    If Not IsNothing(conn) Then
                        conn.Close()
                        conn.Dispose()
                        conn = Nothing
                    End If
                Catch
                End Try
            End Try
        End Get
    End Property

    ''' <summary>
    ''' MAX collapses several company rows into one number, the largest Seats value among them.
    ''' </summary>
    Public ReadOnly Property LicenseCount As Integer
        Get
            Dim num As Integer
            Dim cmd As OleDbCommand = Nothing
            Dim conn As OleDbConnection = Nothing

            Dim sql As String = "SELECT MAX([Seats]) AS Seats FROM tblMyCompanyInformation"

            Try
                conn = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
                cmd = New OleDbCommand(sql, conn)

                conn.Open()
                Dim o As Object = cmd.ExecuteScalar()
                If o IsNot Nothing Then
                    num = CInt(o)
                End If
                Return num

            Catch ex As Exception
                Throw ex
            Finally
                Try
                    If Not IsNothing(cmd) Then
                        cmd.Dispose()
                        cmd = Nothing
                    End If

                    If Not IsNothing(conn) Then
                        conn.Close()
                        conn.Dispose()
                        conn = Nothing
                    End If
                Catch
                End Try
            End Try
        End Get
    End Property

    ''' <summary>
    ''' A null start folder defaults to My Documents; the dialog is then shown with no owner window.
    ''' </summary>
    Public Function GetNewDatabasePath(ByRef SelectedPath As String) As Boolean

        If SelectedPath Is Nothing Then
            SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End If

        Return GetNewDatabasePath(Nothing, SelectedPath)

    End Function

    ''' <summary>
    ''' Returns True only for a folder chosen with OK that holds no Backend.mdb. SelectedPath is
    ''' updated to the chosen folder even when the method later returns False.
    ''' </summary>
    Public Function GetNewDatabasePath(Owner As IWin32Window, ByRef SelectedPath As String) As Boolean

        Dim dlg As New FolderBrowserDialog
        With dlg
            .Description = "Database Path"
            .SelectedPath = SelectedPath
            .ShowNewFolderButton = True
        End With

        Select Case dlg.ShowDialog(Owner)
            Case DialogResult.OK
                SelectedPath = dlg.SelectedPath
            Case Else
                Return False
        End Select

        Dim bePath As String = System.IO.Path.Combine(SelectedPath, "Backend.mdb")

        ' On Yes the method calls itself, reopening the dialog at the folder just chosen; each
        ' retry adds a stack frame.
        If System.IO.File.Exists(bePath) Then
            Select Case MessageBox.Show("A Project Tracker Pro database already exists in this location." & vbNewLine &
                                       "Would you like to select another one?", "Existing Database",
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Return GetNewDatabasePath(Owner, SelectedPath)

                Case DialogResult.No
                    Return False
            End Select
        Else
            Return True
        End If

    End Function

    Public Function GetExistingDatabasePath(ByRef SelectedPath As String) As Boolean

        If SelectedPath Is Nothing Then
            SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End If

        Return GetExistingDatabasePath(Nothing, SelectedPath)

    End Function

    ''' <summary>
    ''' Mirror of GetNewDatabasePath: True only when the folder chosen with OK already contains
    ''' Backend.mdb.
    ''' </summary>
    Public Function GetExistingDatabasePath(Owner As IWin32Window, ByRef SelectedPath As String) As Boolean

        Dim dlg As New FolderBrowserDialog
        With dlg
            .Description = "Database Path"
            .SelectedPath = SelectedPath
            .ShowNewFolderButton = True
        End With

        Select Case dlg.ShowDialog(Owner)
            Case DialogResult.OK
                SelectedPath = dlg.SelectedPath
            Case Else
                Return False
        End Select

        Dim bePath As String = System.IO.Path.Combine(SelectedPath, "Backend.mdb")

        If Not System.IO.File.Exists(bePath) Then
            Select Case MessageBox.Show("A Project Tracker Pro database does not exists in this location." & vbNewLine &
                                        "Would you like to select another one?", "Missing Database",
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    ' Recursion reopens the dialog at the rejected folder, so the user starts
                    ' browsing from there.
                    Return GetExistingDatabasePath(Owner, SelectedPath)

                Case DialogResult.No
                    Return False
            End Select
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Writes the embedded NEWDB.zip to a temporary file, unpacks it into Path and returns what
    ''' Extract reports. If the resource cannot be saved, nothing is extracted and the function
    ''' falls through to False.
    ''' </summary>
    Public Function ExtractNewDatabase(Owner As IWin32Window, ByVal Path As String) As Boolean
        ' GetTempFileName creates an empty file on disk, which the Finally block deletes whatever
        ' the outcome.
        Dim tempFile As String = IO.Path.GetTempFileName()
        Try
            If BRIROTECResources.SaveEmbeddedResource("BRIROTECDatabaseLib", "NEWDB.zip", tempFile) Then
                ' _BRIROTECZip is declared WithEvents, so assigning it here hooks its progress events
                ' to the forwarding handlers below.
                _BRIROTECZip = New BRIROTECZip(tempFile, Path)
                _BRIROTECZip.ExtractPath = Path
                ' Return inside Try still runs Finally, so the temporary zip is removed after
                ' extraction completes.
                Return _BRIROTECZip.Extract(True)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Try
                File.Delete(tempFile)
            Catch
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Same flow as ExtractNewDatabase with the DEMODB.zip resource; its progress events are
    ''' forwarded the same way.
    ''' </summary>
    Public Function ExtractDemoDatabase(Owner As IWin32Window, ByVal Path As String) As Boolean
        Dim tempFile As String = IO.Path.GetTempFileName()
        Try
            If BRIROTECResources.SaveEmbeddedResource("BRIROTECDatabaseLib", "DEMODB.zip", tempFile) Then
                _BRIROTECZip = New BRIROTECZip(tempFile, Path)
                _BRIROTECZip.ExtractPath = Path
                Return _BRIROTECZip.Extract(True)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Try
                File.Delete(tempFile)
            Catch
            End Try
        End Try
    End Function

    Public Function RegisterDatabase(Owner As IWin32Window) As Boolean
        ' The dialog receives both paths and performs the registration itself; only an OK result
        ' counts as success.
        Dim dlg As New RegisterDatabaseDialog(_SystemDB, _BackendDB)
        Return (dlg.ShowDialog(Owner) = DialogResult.OK)
    End Function

    Public Function ResetWorkstationLicense(Owner As IWin32Window) As Boolean
        ' As with registration, the dialog does the work and this method reports only whether it
        ' closed with OK.
        Dim dlg As New ResetWorkstationLicenseDialog(_SystemDB, _BackendDB)
        Return (dlg.ShowDialog(Owner) = DialogResult.OK)
    End Function

    Public Sub CustomReports(Owner As IWin32Window)
        Dim dlg As New CustomReportDialog(_SystemDB, _BackendDB)
        dlg.ShowDialog(Owner)
    End Sub

    ''' <summary>
    ''' Compacts the backend into a new file through the Jet engine by late-bound COM, then puts the
    ''' new file in place of the original.
    ''' </summary>
    Public Sub CompactRepair()
        Dim JRO As Object
        Dim jroArgs As Object()
        Dim dbConnection As String
        ' A random file name, no file. The compacted copy is written beside the backend
        ' so that the later Move stays on the same volume.
        Dim newBeFile As String = IO.Path.GetRandomFileName()
        Dim origBeFilePath As String = IO.Path.GetDirectoryName(_BackendDB)
        Dim origConnection As String = App.ConnectionString(_SystemDB, _BackendDB)
        Try

            ' Jet keeps a Backend.ldb lock file beside an open backend, so its presence stops the
            ' compaction before any file is touched.
            If File.Exists(IO.Path.Combine(origBeFilePath, "Backend.ldb")) Then
                MessageBox.Show("The database is in use." & vbNewLine & "Unable to compact/repair at this time.")
                Exit Sub
            End If

            newBeFile = IO.Path.Combine(origBeFilePath, newBeFile)
            ' Engine Type=5 asks Jet to write the compacted copy in the Jet 4.0 file format.
            dbConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & newBeFile & ";Jet OLEDB:Engine Type=5;"
            jroArgs = New Object() {origConnection, dbConnection}
            JRO = CreateObject("JRO.JetEngine")

            ' InvokeMember calls the method without a compile-time reference to the COM library;
            ' CompactDatabase takes the source connection string first and the destination second.
            JRO.GetType().InvokeMember("CompactDatabase", BindingFlags.InvokeMethod, Nothing, JRO, jroArgs)

            ' File.Move does not overwrite, so the original must be deleted before the compacted
            ' copy can take its name.
            File.Delete(_BackendDB)
            File.Move(newBeFile, _BackendDB)
            MessageBox.Show("Compact/Repair complete.")
        Catch ex As Exception
            ' InvokeMember wraps errors raised by the COM call in a TargetInvocationException;
            ' rethrowing the inner one surfaces the engine's own error.
            If ex.InnerException IsNot Nothing Then Throw ex.InnerException
            Throw
        Finally
            Try
                ' Also runs after the early Exit Sub; when CreateObject was never reached, JRO is
                ' Nothing, the release throws and the empty Catch absorbs it.
                Marshal.ReleaseComObject(JRO)
                JRO = Nothing
            Catch
            End Try
        End Try

    End Sub

    Public Delegate Sub UpdateProgressEventHandler(StatusText As String)
    Public Event UpdateProgress As UpdateProgressEventHandler
    Public Delegate Sub VisibleChangeEventHandler(Value As Boolean)
    Public Event VisibleChange As VisibleChangeEventHandler

    ''' <summary>
    ''' Runs the updater with no target version. On a False result or an exception, the updater's
    ''' FailedMessage is copied here before the method returns or rethrows.
    ''' </summary>
    Public Function Update() As Boolean

        ' A new updater on each call; assigning the WithEvents field moves the progress handlers
        ' to the new instance.
        _Update = New Update(_BackendDB, _SystemDB)

        Try
            If Not _Update.Execute() Then
                _FailedMessage = _Update.FailedMessage
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            _FailedMessage = _Update.FailedMessage
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same flow as the parameterless Update, but passes the target version and force flag through
    ''' to Update.Execute.
    ''' </summary>
    Public Function Update(ByVal version As String, Optional ByVal forceUpdate As Boolean = False) As Boolean
        _Update = New Update(_BackendDB, _SystemDB)

        Try
            If Not _Update.Execute(version, forceUpdate) Then
                _FailedMessage = _Update.FailedMessage
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            _FailedMessage = _Update.FailedMessage
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Cancel is passed by reference, as in ExtractEntryProgress, so a listener that sets it stops
    ''' the extraction.
    ''' </summary>
    Public Delegate Sub ExtractProgressEventHandler(FileName As String, Position As Integer, Total As Integer, ByRef Cancel As Boolean)
    Public Event ExtractProgress As ExtractProgressEventHandler
    Public Delegate Sub ExtractEntryProgressEventHandler(FileName As String, FileLength As Integer, Position As Integer, ByRef Cancel As Boolean)
    Public Event ExtractEntryProgress As ExtractEntryProgressEventHandler

    Private Sub _BRIROTECZip_EntryProgress(ByVal FileName As String, FileLength As Integer, Position As Integer, ByRef Cancel As Boolean) Handles _BRIROTECZip.EntryProgress
        ' Cancel is ByRef along the whole chain, so a listener that sets it reaches BRIROTECZip.
        RaiseEvent ExtractEntryProgress(FileName, FileLength, Position, Cancel)
    End Sub

    ''' <summary>
    ''' File name, position and total pass through unchanged, and Cancel stays ByRef on the way
    ''' back.
    ''' </summary>
    Private Sub _BRIROTECZip_ExtractProgress(FileName As String, Position As Integer, Total As Integer, ByRef Cancel As Boolean) Handles _BRIROTECZip.ExtractProgress
        RaiseEvent ExtractProgress(FileName, Position, Total, Cancel)
    End Sub

    ''' <summary>
    ''' Forwards the updater's status text to listeners of this class.
    ''' </summary>
    Private Sub _Update_Progress(StatusText As String) Handles _Update.UpdateProgress
        RaiseEvent UpdateProgress(StatusText)
    End Sub

    ''' <summary>
    ''' Forwards the updater's visibility requests; this class does not act on them itself.
    ''' </summary>
    Private Sub _Update_VisibleChange(Value As Boolean) Handles _Update.VisibleChange
        RaiseEvent VisibleChange(Value)
    End Sub
End Class
