' Applies the 3.22 database update over an OLE DB connection, first bringing older databases up to
' 3.21 through an Update321 instance. Execute builds the connection from BackendDB and SystemDB
' and reads the stored version. It then chains to the earlier update, skips, or applies the
' structure and data steps and stamps 3.22. _FailedMessage is the shared failure state: the steps
' set it, each later step runs only while it is Nothing, and it decides Execute's result and final
' UpdateComplete text. Status from the chained updater is relayed as UpdateProgress.
Option Compare Binary
Option Explicit On
Option Strict Off
Imports System.Data.OleDb

Public Class Update322
    Inherits System.ComponentModel.Component

    Public Event UpdateComplete(ByVal StatusText As String)               'this event passes an updating status
    Public Event UpdateProgress(ByVal StatusText As String)               'this event passes an updating status
    Public Event UpdateStart(ByVal StatusText As String)                  'this event passes an updating status
    Public Event VisibleChange(ByVal Value As Boolean)

    ''' <summary>
    ''' Declared WithEvents so the handler at the end of the class can relay its status events; it
    ''' is created only when the stored version is older than MINVERSION.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update321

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

#Region " Properties "
    ''' <summary>
    ''' Execute reads this auto-property's hidden _BackendDB field, so BackendDB and SystemDB must
    ''' be set before Execute builds the connection string.
    ''' </summary>
    Public Property BackendDB() As String

    Public Property SystemDB() As String

    Private _OLEDBConnection As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' Stays Nothing while the update succeeds; any text here makes Execute return False and report
    ''' failure.
    ''' </summary>
    Private _FailedMessage As String
    ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

#End Region

#Region " Private Declarations "
    Private Const MINVERSION As String = "3.21"

    Private _CurrentVersion As String
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' There is no schema change for 3.22, so this only reports progress and returns True.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean
        RaiseEvent UpdateProgress("Version 3.22: Updating table structures...")

        Return True
    End Function

    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.22: Updating table data...")

        If Not pUpdateTableEmployees() Then Return False

        Return True
    End Function

    Private Function pUpdateTableEmployees() As Boolean
        Dim pIsOpenHere As Boolean
        Dim cmd As New OleDbCommand("SQL", _OLEDBConnection)

        RaiseEvent UpdateProgress("Version 3.22: Updating...")

        Try
            ' True only when this method opened the connection, so the Finally block closes just
            ' what it opened and leaves an already open connection to Execute.
            pIsOpenHere = (Me._OLEDBConnection.State = ConnectionState.Closed)
            If pIsOpenHere Then
                Me._OLEDBConnection.Open()
            End If
            ' Only the Application Administrator row whose Password is Null or empty gets the
            ' default, so a password already set is kept and a second run changes nothing.
            cmd = New OleDbCommand("UPDATE tblEmployees SET [Password] = " &
                    "'Admin' " &
                "WHERE (([FirstName]='Application') AND ([LastName]='Administrator') AND (([Password] IS NULL) OR ([Password]='')))", Me._OLEDBConnection)
            cmd.ExecuteNonQuery()
        Catch excpt As OleDbException
            ' An OleDbException with this one error code makes the method return False, with its
            ' message kept in FailedMessage. Any other error is rethrown with "Method: Update" appended.
            Select Case excpt.ErrorCode
                Case -2147467259
                    Me._FailedMessage = excpt.Message & Environment.NewLine & "Method: Update"
                    Return False
                Case Else
                    Me._FailedMessage = "Method: Update"
                    Throw New Exception(excpt.Message & Environment.NewLine & "Method: Update", excpt)
            End Select
        Catch excpt As Exception
            Me._FailedMessage = "Method: Update"
            Throw New Exception(excpt.Message & Environment.NewLine & "Method: Update", excpt)
        Finally
            ' A failure while closing is swallowed so it cannot replace the result or exception
            ' from above.
            Try
                If pIsOpenHere Then
                    Me._OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try

        Return True
    End Function
#End Region

#Region " Public Functions "
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Dim pStartOfUpdate As String

        Try
            RaiseEvent UpdateStart("Version 3.22: Preparing to update...")

            ' A new connection is made on each call; the Finally block disposes it and sets the
            ' field back to Nothing.
            Me._OLEDBConnection = New System.Data.OleDb.OleDbConnection(App.ConnectionString(Me._SystemDB, Me._BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")

            pStartOfUpdate = PTPADO.DatabaseVersion(Me._OLEDBConnection)

            Me._CurrentVersion = pStartOfUpdate

            ' With forceUpdate True, the version checks and earlier updates are skipped and the
            ' 3.22 steps always run.
            If Not forceUpdate Then
                If Not pStartOfUpdate.Equals(MINVERSION) Then
                    ' The predecessor does its own version check and chaining on its own
                    ' connection, so one call here can walk the database up through every earlier
                    ' update.
                    If PTPADO.IsOlderVersion(pStartOfUpdate, MINVERSION) Then
                        Me._UpdatePrevious = New Update321
                        Me._UpdatePrevious.BackendDB = Me._BackendDB
                        Me._UpdatePrevious.SystemDB = Me._SystemDB

                        If Me._UpdatePrevious.Execute(False) Then
                            'all is well so far...but this call will execute at each version
                        Else
                            Me._FailedMessage = Me._UpdatePrevious.FailedMessage
                            RaiseEvent UpdateComplete("Version 3.21: Update failed!!!")
                            Return False
                        End If
                    ElseIf PTPADO.IsNewerVersion(pStartOfUpdate, "3.22") Then
                        RaiseEvent UpdateComplete("Version 3.22: Update already applied.")
                        Return True
                    End If
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.22: Preparing to update...")

            If Me._FailedMessage Is Nothing Then
                If Not pUpdateTableStructures() Then Me._FailedMessage = "Unable to update table structures."
            End If

            If Me._FailedMessage Is Nothing Then
                ' Worked example: if pUpdateTableEmployees stored "X", NewLine, "Method: Update",
                ' the message becomes "Unable to update table data.", NewLine, "X", NewLine,
                ' "Method: Update".
                If Not pUpdateTableData() Then Me._FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
            End If

            'update the version number on this database
            If Me._FailedMessage Is Nothing Then PTPADO.DatabaseVersion(Me._OLEDBConnection) = "3.22"

            RaiseEvent UpdateProgress("Version 3.22: Finishing update...")

            Try
                Me._OLEDBConnection.Close()
            Catch
            End Try
        Catch excpt As Exception
            ' Exceptions rethrown by the steps end up here, so Execute reports them through
            ' FailedMessage with the stack trace and returns False instead of throwing.
            Me._FailedMessage = excpt.Message & Environment.NewLine & "Stack: " & excpt.StackTrace
        Finally
            ' Runs on every exit from the Try, including the early returns above.
            RaiseEvent VisibleChange(True)

            If Not IsNothing(Me._OLEDBConnection) Then
                If me._OLEDBConnection.State = ConnectionState.Closed Then
                    me._OLEDBConnection.Close()
                End If
                me._OLEDBConnection.Dispose()
                me._OLEDBConnection = Nothing
            End If

            If Me._FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.22: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.22 Update failed!!!")
            End If
        End Try

        Return Me._FailedMessage Is Nothing
    End Function
#End Region

    ''' <summary>
    ''' All three predecessor events become UpdateProgress, so listeners see the chained run as
    ''' progress and only this class's own UpdateComplete ends the update.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub

End Class
