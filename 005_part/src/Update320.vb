''' <summary>
''' Upgrades an OLE DB backend database to schema version 3.20 by creating tblCustomGeopoints,
''' adding a CustomGeopoint column to tblMonuments, seeding pushpin rows 286 to 293 and then
''' stamping the new version. Execute drives every step: it builds a connection from SystemDB and
''' BackendDB into a field shared by the private stage methods, reads the stored version, and when
''' PTPADO reports it older than 3.15 first runs an Update315 instance whose status events are
''' relayed as progress. The structure stage runs before the data stage, each only while no failure
''' message is set, and the version is written only after both succeed. Callers set both database
''' properties, call Execute, then read its Boolean result and FailedMessage; status flows out
''' through UpdateStart, UpdateProgress and UpdateComplete, and VisibleChange(True) is raised as
''' every run ends.
''' </summary>
Public Class Update320
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Raised only from the Finally block of Execute, always with True, whether the run succeeded,
    ''' failed or returned early.
    ''' </summary>
    Public Event VisibleChange(Value As Boolean)
    Public Event UpdateComplete(StatusText As String)
    Public Event UpdateStart(StatusText As String)
    Public Event UpdateProgress(StatusText As String)

    ''' <summary>
    ''' Created only when the stored version is older than 3.15; declaring it WithEvents lets
    ''' _UpdatePrevious_UpdateEvents relay its status messages while it runs.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update315

    ''' <summary>
    ''' Adding itself to the container ties this component's disposal to the container's.
    ''' </summary>
    Public Sub New(Container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub

    Public Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property
    Private _BackendDB As String

    Public Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal value As String)
            _SystemDB = value
        End Set
    End Property
    Private _SystemDB As String

    ''' <summary>
    ''' Shared by all private stage methods, which rely on Execute having created it; Execute
    ''' disposes it and sets it back to Nothing before returning.
    ''' </summary>
    Private _OLEDBConnection As OleDb.OleDbConnection

    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property
    ''' <summary>
    ''' Nothing means success: Execute clears it at the start, and its stage checks and its return
    ''' value all test for Nothing.
    ''' </summary>
    Private _FailedMessage As String

    ''' <summary>
    ''' Lowest version this update builds on directly; a database older than this is first brought
    ''' up to it by Update315.
    ''' </summary>
    Private Const MINVERSION As String = "3.15"
    Private _CurrentVersion As String

    '********************************************************************************
    '* Update Table Structures 
    '*
    '********************************************************************************
    Private Function pUpdateTableStructures() As Boolean

        RaiseEvent UpdateProgress("Version 3.20: Updating table structures...")

        ' The new table is created before tblMonuments gets its column; the first helper that
        ' returns False stops the stage, and Execute then records the structure failure.
        If pCustomGeoPoints() = False Then Return False
        If pUpdateMonuments() = False Then Return False

        Return True
    End Function

    '********************************************************************************
    '* Update Table Data
    '*
    '********************************************************************************
    Private Function pUpdateTableData() As Boolean

        RaiseEvent UpdateProgress("Version 3.20: Updating table data...")

        If pUpdateTableData_CustomGeopoints() = False Then Return False

        Return True
    End Function

    '********************************************************************************
    '* Add the Custom Geopoint column to the Monuments Table
    '*
    '********************************************************************************
    Private Function pUpdateMonuments() As Boolean

        Try
            ' A False from PTPADO.AddColumn jumps past Return True to the end of the function, so
            ' the function returns the Boolean default, False.
            If PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "CustomGeopoint", PTPADO.ColumnTypeEnum.IntegerColumnType) = False Then GoTo COMPLETE

        Catch ex As Exception
            ' The marker is set and the exception rethrown with context; the outer Catch in
            ' Execute then overwrites _FailedMessage with the wrapped message and its stack trace.
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create " & "Custom Geopoints", ex)
        End Try

        Return True
COMPLETE:
    End Function

    '********************************************************************************
    '* Create the Custom Geopoints Table
    '*
    '********************************************************************************
    Private Function pCustomGeoPoints() As Boolean

        Try
            ' The table and its three columns are added in sequence; the first helper that returns
            ' False skips the remaining steps and ends at COMPLETE, so the function yields False.
            If PTPADO.AddTable(_OLEDBConnection, "tblCustomGeopoints") = False Then GoTo COMPLETE

            If PTPADO.AddColumn(_OLEDBConnection, "tblCustomGeopoints", "PushPinNumber", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) = False Then GoTo COMPLETE
            If PTPADO.AddColumn(_OLEDBConnection, "tblCustomGeopoints", "Description", PTPADO.ColumnTypeEnum.TextColumnType, 50) = False Then GoTo COMPLETE
            If PTPADO.AddColumn(_OLEDBConnection, "tblCustomGeopoints", "Active", PTPADO.ColumnTypeEnum.BooleanColumnType) = False Then GoTo COMPLETE

        Catch ex As Exception
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create " & "Custom Geopoints", ex)
        End Try

        Return True
COMPLETE:
    End Function
    '********************************************************************************
    '* Add the Custom Geopoints Data
    '*
    '********************************************************************************
    Private Function pUpdateTableData_CustomGeopoints() As Boolean

        ' True only when this method opened the connection itself, so Finally closes it only in
        ' that case and leaves a connection that was already open as it found it.
        Dim MustClose As Boolean
        Dim OLECommand As OleDb.OleDbCommand = New OleDb.OleDbCommand("SQL", _OLEDBConnection)
        RaiseEvent UpdateProgress("Version 3.20: Updating...")

        Try
            MustClose = (_OLEDBConnection.State = ConnectionState.Closed)
            If MustClose Then _OLEDBConnection.Open()

            ' Each pushpin number from 286 to 293 is counted before it is inserted, so a rerun or
            ' forced run adds no duplicates; for example, if 286 and 287 already exist, only 288
            ' to 293 are inserted, each inactive with description 'Custom' plus its number.
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=286)", _OLEDBConnection)
            ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
            Dim Count As Integer = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (286, 'Custom 286', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=287)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (287, 'Custom 287', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=288)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (288, 'Custom 288', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=289)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (289, 'Custom 289', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=290)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (290, 'Custom 290', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=291)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (291, 'Custom 291', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=292)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (292, 'Custom 292', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If
            OLECommand = New OleDb.OleDbCommand("SELECT COUNT([PushpinNumber]) FROM tblCustomGeopoints WHERE ([PushpinNumber]=293)", _OLEDBConnection)
            Count = OLECommand.ExecuteScalar()
            If Count = 0 Then
                OLECommand = New OleDb.OleDbCommand("INSERT INTO tblCustomGeopoints ([PushpinNumber], [Description], [Active]) VALUES (293, 'Custom 293', 0)", _OLEDBConnection)
                OLECommand.ExecuteNonQuery()
            End If

        Catch ex As OleDb.OleDbException
            Select Case ex.ErrorCode
                ' Every OleDbException, the generic provider error too, fails the update.
                Case Else
                    '*** CANNOT COMPLETE UPDATE ********************************************************************
                    _FailedMessage = "Method: Update"
                    ' The wrapped exception carries the provider message up to the Catch in
                    ' Execute, which turns it into the failure result.
                    Throw New Exception(ex.Message & Environment.NewLine & "Method: Update", ex)
                    '*** CANNOT COMPLETE UPDATE ********************************************************************
            End Select
        Catch ex As Exception
            '*** CANNOT COMPLETE UPDATE ********************************************************************
            _FailedMessage = "Method: Update"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Update", ex)
            '*** CANNOT COMPLETE UPDATE ********************************************************************
        Finally
            ' Errors from Close are swallowed so they cannot replace an exception already thrown
            ' from the Try block.
            Try
                If MustClose Then _OLEDBConnection.Close()
            Catch
            End Try
        End Try

        Return True
    End Function

    '********************************************************************************
    '* Execute
    '*
    '* Parameters
    '* (1) ForceUpdate - (Optional: Boolean) If True then forces the update to run even it has been applied previously.
    '*
    '********************************************************************************
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean

        Try
            _FailedMessage = Nothing
            RaiseEvent UpdateStart("Version 3.15: Preparing to update...")
            ' Both SystemDB and BackendDB feed the connection string, so both are expected to be
            ' set before Execute is called.
            _OLEDBConnection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")
            Dim CurrentVersion As String = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = CurrentVersion

            ' The version check runs only when not forced and the stored version differs from
            ' 3.15; a forced run or one at exactly 3.15 goes straight to the stages. Example:
            ' stored 3.10 runs Update315 first, then the 3.20 stages; a stored value for which
            ' neither PTPADO check is true also falls through to the stages.
            If forceUpdate = False AndAlso CurrentVersion.Equals(MINVERSION) = False Then
                If PTPADO.IsOlderVersion(CurrentVersion, MINVERSION) Then
                    '*** APPLY EARLIER VERSION UPDATES
                    _UpdatePrevious = New Update315
                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB
                    ' The predecessor receives the same database paths; if it fails, its message
                    ' is adopted and none of the 3.20 stages run.
                    If _UpdatePrevious.Execute() = False Then
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.15: Update failed!!!")
                        ' Finally still runs after this Return, raising VisibleChange and a second
                        ' UpdateComplete with the failed text.
                        Return False
                    End If

                ElseIf PTPADO.IsNewerVersion(CurrentVersion, "3.20") Then
                    '*** UPDATE ALREADY APPLIED (FAILSAFE)
                    RaiseEvent UpdateComplete("Version 3.20: Update already applied.")
                    ' Finally still runs after this Return; because _FailedMessage is Nothing,
                    ' listeners also receive the completed message.
                    Return True
                End If
            End If
            RaiseEvent UpdateProgress("Version 3.20: Preparing to update...")

            ' Each stage runs only if no failure message exists yet. The field is cleared when
            ' Execute starts, so a message left by an earlier call on this instance skips no
            ' stage.
            If _FailedMessage Is Nothing Then
                ' The structure stage must come first because the data stage inserts rows into
                ' tblCustomGeopoints, which that stage creates.
                If pUpdateTableStructures() = False Then _FailedMessage = "Unable to update table structures."
            End If
            If _FailedMessage Is Nothing Then
                If pUpdateTableData() = False Then _FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
            End If

            ' The version is stamped only when both stages succeeded, so a failed run keeps the
            ' old version and the next Execute attempts the update again.
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = "3.20"

            RaiseEvent UpdateProgress("Version 3.20: Finishing update...")
            Try
                ' Errors from Close are ignored here; the Finally block disposes the connection
                ' either way.
                _OLEDBConnection.Close()
            Catch
            End Try


        Catch ex As Exception
            ' Any exception, including the wrapped ones from the stage helpers, replaces
            ' _FailedMessage with its message and stack trace, which makes the return value False.
            _FailedMessage = ex.Message & Environment.NewLine & "Stack: " & ex.StackTrace

        Finally
            RaiseEvent VisibleChange(True)

            ' Runs on every exit path, the early Returns included, so the connection is disposed
            ' and the field reset each time.
            If IsNothing(_OLEDBConnection) = False Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose() : _OLEDBConnection = Nothing
            End If

            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.20: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.20 Update failed!!!")
            End If
        End Try

        ' Reached only when no early Return was taken; success then means no failure message was
        ' recorded.
        Return (_FailedMessage Is Nothing)
    End Function

    ''' <summary>
    ''' All three predecessor events arrive here as UpdateProgress, so listeners see one start and
    ''' one completion for this update while the chained update's messages appear as progress
    ''' detail; its VisibleChange is not relayed.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        '************************************
        '* ONLY PASS THE PROGRESS DETAIL !!!!
        '************************************
        RaiseEvent UpdateProgress(StatusText)

    End Sub

End Class
