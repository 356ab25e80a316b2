' Brings a database at version 3.12 up to 3.13 by making sure GlobalSettings holds a
' LastScheduleMessageDate row, then storing 3.13 as the database version. Execute builds an OleDb
' connection from SystemDB and BackendDB and reads the stored version. If that version is older
' than 3.12, it first runs Update312 with the same two properties and passes that component's
' events on as its own progress events. The structure step and then the data step run, each only
' while FailedMessage is still Nothing, and the version is written only after both succeed. Set
' both properties before calling Execute; after a False return, FailedMessage holds the reason.
Imports System.Data.OleDb

Public Class Update313
    Inherits System.ComponentModel.Component
    Public Event VisibleChange(ByVal Value As Boolean)
    Public Event UpdateComplete(ByVal StatusText As String)
    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)

#Region " Component Designer generated code "
    'Required by the Component Designer
    Private WithEvents _UpdatePrevious As Update312
    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

#End Region


#Region "   Properties  "
    Public Property BackendDB() As String
        Get
            Return (_BackendDB)
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property
    Private _BackendDB As String

    Public Property SystemDB() As String
        Get
            Return (_SystemDB)
        End Get
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
    End Property
    Private _SystemDB As String

    ''' <summary>
    ''' Each Execute call creates this connection, and the private steps share it. Execute disposes
    ''' it and sets it back to Nothing in its Finally block.
    ''' </summary>
    Private _OLEDBConnection As OleDbConnection

    Public ReadOnly Property FailedMessage() As String
        Get
            Return (_FailedMessage)
        End Get
    End Property
    ''' <summary>
    ''' Stays Nothing on success; any other value makes Execute skip the remaining steps and return
    ''' False. Nothing in this class clears it, so on the same instance it carries over to later
    ''' Execute calls.
    ''' </summary>
    Private _FailedMessage As String
#End Region

#Region "   Methods "
    ''' <summary>
    ''' This version has no structure changes, so it only raises progress and returns True.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean
        RaiseEvent UpdateProgress("Version 3.13: Updating table structures...")

        Return (True)
    End Function
    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.13: Updating table data...")

        If pUpdateTableData_GlobalSettings() = False Then Return False

        Return (True)
    End Function
    ''' <summary>
    ''' Inserts the setting with value '1/1/1900' only when the COUNT query returns 0, so a second
    ''' run adds no duplicate row.
    ''' </summary>
    Private Function pUpdateTableData_GlobalSettings() As Boolean
        Dim bState As Boolean = False
        Dim cmd As New OleDbCommand("SQL", _OLEDBConnection)

        RaiseEvent UpdateProgress("Version 3.13: Updating GlobalSettings...")

        Try
            ' Records whether the connection was closed on entry, so the Finally block closes it
            ' only if this method opened it and leaves a caller's open connection as it was.
            bState = _OLEDBConnection.State = ConnectionState.Closed
            If bState = True Then _OLEDBConnection.Open()

            cmd = New OleDbCommand("SELECT COUNT([SettingName]) FROM GlobalSettings WHERE ([SettingName]='LastScheduleMessageDate')", _OLEDBConnection)
            If CInt(cmd.ExecuteScalar) = 0 Then
                cmd = New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES ('LastScheduleMessageDate', '1/1/1900')", _OLEDBConnection)
                cmd.ExecuteNonQuery()
            End If
        Catch oleDbEx As OleDbException
            ' Every OleDbException, including one with the generic error code, is rethrown with
            ' the method name appended.
            Select Case oleDbEx.ErrorCode
                Case Else
                    _FailedMessage = "Method: Update GlobalSettings"
                    Throw New Exception(oleDbEx.Message & Environment.NewLine & _
                        "Method: Update GlobalSettings", oleDbEx)
            End Select
        Catch ex As Exception
            _FailedMessage = "Method: Update GlobalSettings"
            Throw New Exception(ex.Message & Environment.NewLine & _
                "Method: Update GlobalSettings", ex)
        Finally
            ' Errors from Close are swallowed so they cannot replace the exception being rethrown.
            Try
                If bState = True Then _OLEDBConnection.Close()
            Catch
            End Try
        End Try

        ' Returns True whenever no exception escapes, so failures reach Execute only as
        ' exceptions.
        Return (True)
    End Function

    ''' <summary>
    ''' When forceUpdate is True, the version checks and the Update312 chain are skipped and the
    ''' 3.13 steps run whatever the stored version is. For example, a stored "3.12" equals
    ''' MINVERSION and goes straight to the steps.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Dim sCurrentVersion As String

        Try
            RaiseEvent UpdateStart("Version 3.13: Preparing to update...")
            _OLEDBConnection = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")
            sCurrentVersion = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = sCurrentVersion

            If forceUpdate = False Then
                If sCurrentVersion.Equals(MINVERSION) = True Then
                    'Do nothing
                ElseIf PTPADO.IsOlderVersion(sCurrentVersion, MINVERSION) = True Then
                    _UpdatePrevious = New Update312
                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB

                    ' Returning from inside Try still runs the Finally block, so a second
                    ' UpdateComplete with the 3.13 failure text follows this one.
                    If _UpdatePrevious.Execute(False) = False Then
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.12: Update failed!!!")
                        Return (False)
                    End If
                ElseIf PTPADO.IsNewerVersion(sCurrentVersion, "3.13") = True Then
                    ' The Finally block still runs after this Return, and because FailedMessage is
                    ' Nothing here it also raises "Update completed."
                    RaiseEvent UpdateComplete("Version 3.13: Update already applied.")
                    Return (True)
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.13: Preparing to update...")

            If _FailedMessage Is Nothing Then
                If pUpdateTableStructures() = False Then _FailedMessage = "Unable to update table structures."
            End If
            If _FailedMessage Is Nothing Then
                ' Puts the generic text in front of any message a sub-step already recorded.
                If pUpdateTableData() = False Then _FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
            End If

            ' The version is written last, so a failed run leaves the old version stored and the
            ' next Execute tries these steps again.
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = "3.13"

            RaiseEvent UpdateProgress("Version 3.13: Finishing update...")
            Try
                _OLEDBConnection.Close()
            Catch
            End Try
        Catch ex As Exception
            ' Catches every exception from the steps, including their wrapped ones, so Execute
            ' reports failure through its return value and events instead of throwing.
            _FailedMessage = ex.Message & Environment.NewLine & _
                "Stack: " & ex.StackTrace
        Finally
            ' Runs on every exit path, including the early Returns above.
            RaiseEvent VisibleChange(True)

            If IsNothing(_OLEDBConnection) = False Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If

            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.13: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.13 Update failed!!!")
            End If
        End Try

        Return (_FailedMessage Is Nothing)
    End Function
    ''' <summary>
    ''' Passes on every event of the nested Update312, including its start and completion events, as
    ''' progress on this component.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub
#End Region

#Region "   RegistryEnum    "
    ''' <summary>
    ''' The stored version this update expects; older databases are first brought to it by
    ''' Update312.
    ''' </summary>
    Private Const MINVERSION As String = "3.12"
    Private _CurrentVersion As String
#End Region
End Class
