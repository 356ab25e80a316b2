''' <summary>
''' Upgrades the backend database to version 3.21 by adding eight indexes to tblCommunications,
''' tblSiteConditions and tblTimeBilled, following the same flow as Update320. Execute builds a
''' connection from SystemDB and BackendDB, reads the stored version, and when it is older than 3.20
''' first runs an Update320 instance, which may itself chain to Update315, relaying every event it
''' raises as progress. The index stage runs next, the data stage only reports progress, and version
''' 3.21 is stamped only when no failure message was set; the Boolean result and FailedMessage tell
''' the caller whether the run succeeded.
''' </summary>
Public Class Update321
    Inherits System.ComponentModel.Component

    Public Event VisibleChange(Value As Boolean)
    Public Event UpdateComplete(StatusText As String)
    Public Event UpdateStart(StatusText As String)
    Public Event UpdateProgress(StatusText As String)

    ''' <summary>
    ''' Created only when the stored version is older than 3.20; its own Execute can chain further
    ''' to Update315, and all its status messages arrive through _UpdatePrevious_UpdateEvents.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update320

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
    ''' Shared with pCreateTableIndexes, which relies on Execute having created it; Execute disposes
    ''' it and resets it to Nothing before returning.
    ''' </summary>
    Private _OLEDBConnection As OleDb.OleDbConnection

    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property
    Private _FailedMessage As String

    ''' <summary>
    ''' Versions older than this are first brought up to it by Update320.
    ''' </summary>
    Private Const MINVERSION As String = "3.20"
    Private _CurrentVersion As String

    '********************************************************************************
    '* Update Table Structures 
    '*
    '********************************************************************************
    Private Function pUpdateTableStructures() As Boolean

        RaiseEvent UpdateProgress("Version 3.21: Updating table structures...")

        ' A False from the index step makes Execute record the structure failure and skip both the
        ' data stage and the version stamp.
        If pCreateTableIndexes() = False Then Return False

        Return True
    End Function

    '********************************************************************************
    '* Update Table Data
    '*
    '********************************************************************************
    Private Function pUpdateTableData() As Boolean

        ' No data changes belong to 3.21; this stage only reports progress and always succeeds.
        RaiseEvent UpdateProgress("Version 3.21: Updating table data...")

        Return True
    End Function

    '********************************************************************************
    '* Create the most important Indexes to improve Query performance
    '*
    '********************************************************************************
    Private Function pCreateTableIndexes() As Boolean

        Try
            ' The eight indexes are added in order; the first False from PTPADO.AddIndex jumps to
            ' COMPLETE, which lies after Return True, so control leaves the Try and the function
            ' returns the Boolean default, False.
            If PTPADO.AddIndex(_OLEDBConnection, "tblCommunications", "[RecordDeleted]", "IX_RecordDeleted") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblSiteConditions", "[Condition]", "IX_Condition") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblSiteConditions", "[ProjectID]", "IX_ProjectID") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblTimeBilled", "[Verified]", "IX_Verified") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblTimeBilled", "[Crew#]", "IX_CrewNum") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblTimeBilled", "[Hold]", "IX_Hold") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblTimeBilled", "[BillingDate]", "IX_BillingDate") = False Then GoTo COMPLETE
            If PTPADO.AddIndex(_OLEDBConnection, "tblTimeBilled", "[Billed]", "IX_Billed") = False Then GoTo COMPLETE

            Return True
COMPLETE:
        Catch ex As Exception
            ' The marker is set and the exception rethrown with context; the Catch in Execute then
            ' replaces _FailedMessage with the wrapped message and stack trace.
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create " & "Table Indexes", ex)
        End Try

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
            RaiseEvent UpdateStart("Version 3.21: Preparing to update...")
            _OLEDBConnection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")
            Dim CurrentVersion As String = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = CurrentVersion

            ' Same decision as in Update320, one version higher: a stored version older than 3.20
            ' runs Update320 first, one newer than 3.21 returns True at once, and a forced run or
            ' exactly 3.20 goes straight to the stages. Example: stored 3.10 runs Update320, which
            ' runs Update315, and then the 3.21 indexes are added.
            If forceUpdate = False AndAlso CurrentVersion.Equals(MINVERSION) = False Then
                If PTPADO.IsOlderVersion(CurrentVersion, MINVERSION) Then
                    '*** APPLY EARLIER VERSION UPDATES
                    _UpdatePrevious = New Update320
                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB
                    If _UpdatePrevious.Execute() = False Then
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.20: Update failed!!!")
                        ' Finally still runs after this Return, raising VisibleChange and a second
                        ' UpdateComplete with the failed text.
                        Return False
                    End If

                ElseIf PTPADO.IsNewerVersion(CurrentVersion, "3.21") Then
                    '*** UPDATE ALREADY APPLIED (FAILSAFE)
                    RaiseEvent UpdateComplete("Version 3.21: Update already applied.")
                    Return True
                End If
            End If
            RaiseEvent UpdateProgress("Version 3.21: Preparing to update...")

            ' The structure stage runs first; the data stage runs only if the structure stage set
            ' no failure message.
            If _FailedMessage Is Nothing Then
                If pUpdateTableStructures() = False Then _FailedMessage = "Unable to update table structures."
            End If
            If _FailedMessage Is Nothing Then
                If pUpdateTableData() = False Then _FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
            End If

            ' Stamped only when neither stage set a failure message, so a failed run keeps 3.20
            ' and a later Execute attempts the indexes again.
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = "3.21"

            RaiseEvent UpdateProgress("Version 3.21: Finishing update...")
            Try
                _OLEDBConnection.Close()
            Catch
            End Try


        Catch ex As Exception
            ' Any exception, the wrapped index failure included, becomes the failure message with
            ' its stack trace, which makes the return value False.
            _FailedMessage = ex.Message & Environment.NewLine & "Stack: " & ex.StackTrace

        Finally
            RaiseEvent VisibleChange(True)

            ' Runs on every exit path, the early Returns included, so the connection is disposed
            ' and the field cleared each time.
            If IsNothing(_OLEDBConnection) = False Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose() : _OLEDBConnection = Nothing
            End If

            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.21: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.21 Update failed!!!")
            End If
        End Try

        ' Reached only when no early Return was taken; success then means no failure message was
        ' recorded.
        Return (_FailedMessage Is Nothing)
    End Function

    ''' <summary>
    ''' All three predecessor events are relayed as UpdateProgress, so only this updater's own start
    ''' and completion reach listeners as such; the predecessor's VisibleChange is not relayed.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        '************************************
        '* ONLY PASS THE PROGRESS DETAIL !!!!
        '************************************
        RaiseEvent UpdateProgress(StatusText)

    End Sub

End Class
