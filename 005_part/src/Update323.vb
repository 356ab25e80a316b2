' Applies the 3.23 database update, first running Update322, which chains further back, when the
' stored version is older than 3.22. Execute builds an OLE DB connection from BackendDB and
' SystemDB and checks the stored version. It then runs a structure step and a data step and stamps
' 3.23. The structure step adds an EditLists column to tblEmployees and sets it for admin rows;
' the data step appends a row to tblCommunications. The private steps return a Boolean or throw,
' and Execute turns any exception into FailedMessage. Status from the chained updater is relayed
' as UpdateProgress.
Imports System.Data.OleDb

Public Class Update323
    Inherits System.ComponentModel.Component


#Region " Events "
    Public Event VisibleChange(ByVal Value As Boolean)
    Public Event UpdateStart(ByVal StatusText As String)                  'this event passes an updating status
    Public Event UpdateProgress(ByVal StatusText As String)               'this event passes an updating status
    Public Event UpdateComplete(ByVal StatusText As String)               'this event passes an updating status
#End Region

#Region " Internals "
    ''' <summary>
    ''' Created only when the stored version is older than MINVERSION; WithEvents lets the handler
    ''' at the end of the class relay its events.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update322
#End Region

#Region " Constructor "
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
#End Region

#Region " Component Designer generated code "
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

#Region " Properties "
    ''' <summary>
    ''' Execute reads this auto-property's hidden _BackendDB field, so set both paths before calling
    ''' Execute.
    ''' </summary>
    Public Property BackendDB() As String

    Public Property SystemDB() As String

    Private _OLEDBConnection As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' Nothing means success so far; Execute's return value and its final UpdateComplete text both
    ''' come from it.
    ''' </summary>
    Private _FailedMessage As String
    ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property
#End Region

#Region " Private Declarations "
    ''' <summary>
    ''' The version this update starts from; anything older runs the Update322 chain first.
    ''' </summary>
    Private Const MINVERSION As String = "3.22"

    Private _CurrentVersion As String
#End Region

#Region "Private Functions"
    Private Function pUpdateTableStructures() As Boolean
        RaiseEvent UpdateProgress("Version 3.23: Updating table structures...")

        ' A False here leaves _FailedMessage unset, so Execute stores "Unable to update table
        ' structures." on its own.
        If Not pUpdateEmployeesTable() Then Return False

        Return True
    End Function

    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.23: Updating table data...")

        ' pUpdateTableData_Communication only returns True or throws, so this step fails only
        ' through an exception caught in Execute.
        If Not pUpdateTableData_Communication() Then Return False

        Return True
    End Function

    Private Function pUpdateEmployeesTable() As Boolean
        'add the new EditLists column to tblEmployees
        Dim pIsOpenHere As Boolean
        Dim cmd As OleDbCommand

        Try
            ' The Boolean column is added before the UPDATE below, which depends on it; a False
            ' from PTPADO.AddColumn returns before the connection is opened.
            If Not PTPADO.AddColumn(Me._OLEDBConnection, "tblEmployees", "EditLists", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False

            ' This method has no Finally, so a connection it opens stays open; the data step then
            ' sees it open and leaves closing to Execute.
            pIsOpenHere = (Me._OLEDBConnection.State = ConnectionState.Closed)
            If pIsOpenHere Then
                Me._OLEDBConnection.Open()
            End If
            ' Only rows whose [Admin?] is True get EditLists set; other rows keep what AddColumn
            ' gave them.
            cmd = New OleDbCommand("UPDATE tblEmployees SET EditLists = True " &
                                   "WHERE ([Admin?]=True)", Me._OLEDBConnection)
            cmd.ExecuteNonQuery()
        Catch excpt As OleDbException
            ' An OleDbException with this one error code is swallowed and the method returns True;
            ' any other error is rethrown with the method name appended.
            Select Case excpt.ErrorCode
                Case -2147467259
                Case Else
                    Throw New Exception(excpt.Message & Environment.NewLine & "Method: Update Employees Table", excpt)
            End Select
        Catch excpt As Exception
            Throw New Exception(excpt.Message & Environment.NewLine & "Method: Update Employees Table", excpt)
        End Try

        Return True
    End Function

    Private Function pUpdateTableData_Communication() As Boolean
        Dim pIsOpenHere As Boolean
        Dim cmd As New OleDbCommand("SQL", Me._OLEDBConnection)

        RaiseEvent UpdateProgress("Version 3.23: Updating AutoNotes...")

        Try
            ' True only if this method opened the connection, so the Finally block closes only
            ' that.
            pIsOpenHere = (Me._OLEDBConnection.State = ConnectionState.Closed)
            If pIsOpenHere Then
                Me._OLEDBConnection.Open()
            End If
            ' Inserts one row with only ID set, one past the current maximum: with IDs 1 to 7, the
            ' new row gets ID 8, and each run of this step adds another row.
            cmd = New OleDbCommand("INSERT INTO tblCommunications ( ID ) SELECT " &
                                   "(Max(ID)+1) FROM tblCommunications", Me._OLEDBConnection)
            cmd.ExecuteNonQuery()
        Catch excpt As OleDbException
            ' The same error code is swallowed here and the method returns True; other errors set
            ' _FailedMessage and are rethrown, and Execute then replaces it with the message and
            ' stack trace.
            Select Case excpt.ErrorCode
                Case -2147467259
                Case Else
                    Me._FailedMessage = "Method: Update"
                    Throw New Exception(excpt.Message & Environment.NewLine & "Method: Update", excpt)
            End Select
        Catch excpt As Exception
            Me._FailedMessage = "Method: Update"
            Throw New Exception(excpt.Message & Environment.NewLine & "Method: Update", excpt)
        Finally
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
            RaiseEvent UpdateStart("Version 3.23: Preparing to update...")

            Me._OLEDBConnection = New System.Data.OleDb.OleDbConnection(App.ConnectionString(Me._SystemDB, Me._BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")

            pStartOfUpdate = PTPADO.DatabaseVersion(Me._OLEDBConnection)

            Me._CurrentVersion = pStartOfUpdate

            ' With forceUpdate True, the version checks and Update322 are skipped and the 3.23
            ' steps always run.
            If Not forceUpdate Then
                If Not pStartOfUpdate.Equals(MINVERSION) Then
                    If PTPADO.IsOlderVersion(pStartOfUpdate, MINVERSION) Then
                        Me._UpdatePrevious = New Update322
                        Me._UpdatePrevious.BackendDB = Me._BackendDB
                        Me._UpdatePrevious.SystemDB = Me._SystemDB

                        ' Update322 does its own version check and chaining on its own connection,
                        ' so one call can bring the database up through every earlier update.
                        If Me._UpdatePrevious.Execute(False) Then
                            'all is well so far...but this call will execute at each version
                        Else
                            Me._FailedMessage = Me._UpdatePrevious.FailedMessage
                            RaiseEvent UpdateComplete("Version 3.22: Update failed!!!")
                            Return False
                        End If
                    ElseIf PTPADO.IsNewerVersion(pStartOfUpdate, "3.23") Then
                        RaiseEvent UpdateComplete("Version 3.23: Update already applied.")
                        Return True
                    End If
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.23: Preparing to update...")

            If Me._FailedMessage Is Nothing Then
                If Not pUpdateTableStructures() Then Me._FailedMessage = "Unable to update table structures."
            End If

            If Me._FailedMessage Is Nothing Then
                If Not pUpdateTableData() Then Me._FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
            End If

            'update the version number on this database
            If Me._FailedMessage Is Nothing Then PTPADO.DatabaseVersion(Me._OLEDBConnection) = "3.23"

            RaiseEvent UpdateProgress("Version 3.23: Finishing update...")

            Try
                Me._OLEDBConnection.Close()
            Catch
            End Try
        Catch excpt As Exception
            ' Exceptions rethrown by the steps end up here, so Execute returns False with the
            ' message and stack trace in FailedMessage rather than throwing.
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
                RaiseEvent UpdateComplete("Version 3.23: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.23 Update failed!!!")
            End If
        End Try

        Return Me._FailedMessage Is Nothing
    End Function
#End Region

    ''' <summary>
    ''' All three Update322 events become UpdateProgress, so only this class's own UpdateComplete
    ''' marks the end of the whole run for listeners.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub

End Class
