' Brings the database to version 3.60 by the same sequence as the 3.50 updater, and runs that
' updater first when the stored version is older, so the earlier updates complete before this
' one's steps. Its structure and data steps only raise progress events and succeed. A run on a
' database already at 3.50 therefore changes nothing but the stored version. Failure state lives
' in _FailedMessage, which is cleared at the start of each Execute.
Imports System.ComponentModel

Public Class Update360
    Inherits System.ComponentModel.Component

#Region "Component Designer generated code"

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

#End Region

#Region "Private/Public Declarations..."
    Private _BackendDB As String
    Private _SystemDB As String
    Private _OLEDBConnection As System.Data.OleDb.OleDbConnection
    Private _FailedMessage As String
    ''' <summary>
    ''' Holds the 3.50 updater while it runs, so its events reach _UpdatePrevious_UpdateEvents.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update350
    ''' <summary>
    ''' The target version. Execute compares it with the stored version and writes it back after a
    ''' successful run.
    ''' </summary>
    Private Const MINVERSION As String = "3.60"
    Private _CurrentVersion As String

#End Region


#Region "Events..."
    Public Event VisibleChange(ByVal Value As Boolean)
    Public Event UpdateStart(ByVal StatusText As String)
    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateComplete(ByVal StatusText As String)
#End Region


#Region "Properties..."
    Public Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal value As String)
            _BackendDB = value
        End Set
    End Property
    Public Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal value As String)
            _SystemDB = value
        End Set
    End Property
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property
#End Region


#Region "Private methods..."
    ''' <summary>
    ''' Has no schema changes for this version; it reports progress and succeeds, as does
    ''' pUpdateTableData below.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean

        RaiseEvent UpdateProgress("Version 3.60: Updating table structures...")

        Return True

    End Function ' Update Table Structures

    Private Function pUpdateTableData() As Boolean

        RaiseEvent UpdateProgress("Version 3.60: Updating table data...")

        Return True

    End Function

#End Region

#Region "Public methods..."

    ''' <summary>
    ''' Passing forceUpdate as True skips the version check and runs this version's steps directly.
    ''' The nested 3.50 updater is always called without forcing, so it makes its own version
    ''' decision.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean

        Try

            ' Clearing the failure text first means an earlier failure on the same instance cannot
            ' block the steps below.
            _FailedMessage = Nothing

            RaiseEvent UpdateStart("Version 3.60: Preparing to update...")

            _OLEDBConnection = New System.Data.OleDb.OleDbConnection(ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")
            Dim v As String = PTPADO.DatabaseVersion(_OLEDBConnection)

            _CurrentVersion = v

            If forceUpdate = False Then
                If Not v.Equals(MINVERSION) Then
                    ' When the stored version is older, Update350 brings the database to 3.50
                    ' first, running the 3.25 update itself if needed. Control then falls through
                    ' to the 3.60 steps.
                    If PTPADO.IsOlderVersion(v, MINVERSION) Then
                        _UpdatePrevious = New Update350
                        _UpdatePrevious.BackendDB = _BackendDB
                        _UpdatePrevious.SystemDB = _SystemDB
                        If _UpdatePrevious.Execute Then
                            ' Fall through
                        Else
                            ' The Finally block still runs after this Return and raises
                            ' UpdateComplete again.
                            _FailedMessage = _UpdatePrevious.FailedMessage
                            RaiseEvent UpdateComplete("Version 3.50: Update failed!!!")
                            Return False
                        End If
                    Else
                        If PTPADO.IsNewerVersion(v, MINVERSION) Then
                            RaiseEvent UpdateComplete("Version 3.60: Update already applied.")
                            Return True
                        Else
                            ' Databases are the same version, just need to apply the update.
                        End If
                    End If
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.60: Preparing to update...")

            If _FailedMessage Is Nothing Then
                If pUpdateTableStructures() = False Then
                    _FailedMessage = "Unable to update table structures."
                End If
            End If

            If _FailedMessage Is Nothing Then
                If pUpdateTableData() = False Then
                    _FailedMessage = "Unable to update table data." & System.Environment.NewLine & _FailedMessage
                End If
            End If

            If _FailedMessage Is Nothing Then
                ' Written only when no step failed, so a failed run leaves the old version in
                ' place for the next attempt.
                PTPADO.DatabaseVersion(_OLEDBConnection) = MINVERSION
            End If

            RaiseEvent UpdateProgress("Version 3.60: Finishing update...")

            Try
                _OLEDBConnection.Close()
            Catch
            End Try

        Catch ex As Exception
            ' Exceptions are recorded rather than thrown, and Execute then returns False.
            _FailedMessage = ex.Message & System.Environment.NewLine & "Stack: " & ex.StackTrace

        Finally
            ' Runs on every exit, including the early Returns: it disposes the connection and
            ' raises the final events.
            RaiseEvent VisibleChange(True)

            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then
                    _OLEDBConnection.Close()
                End If
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If

            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.60: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.60 Update failed!!!")
            End If

        End Try

        Return (_FailedMessage Is Nothing)

    End Function

#End Region

    ''' <summary>
    ''' Forwards every event of the nested 3.50 updater as this component's UpdateProgress,
    ''' including the events that updater forwards from the 3.25 update.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart, _UpdatePrevious.UpdateComplete
        RaiseEvent UpdateProgress(StatusText)
    End Sub

End Class
