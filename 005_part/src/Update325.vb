' Upgrades a database from 3.24 to 3.25 by adding six more boolean flag columns to the walkthrough
' table, inserting another row, and stamping "3.25". It follows the same Execute flow as the 3.24
' updater, chaining to Update324 when the stored version is older, so a database far behind is
' brought forward one version at a time. _FailedMessage gates every later step and decides the
' return value and the final UpdateComplete message.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports PTPADO

Partial Public Class Update325
    Inherits System.ComponentModel.Component

#Region "Envents"
    Event UpdateComplete(ByVal StatusText As String)
    Event UpdateProgress(ByVal StatusText As String)
    Event UpdateStart(ByVal StatusText As String)
    ''' <summary>
    ''' Raised with True from Execute's Finally block on every run.
    ''' </summary>
    Event VisibleChange(ByVal Value As Boolean)
#End Region

#Region "Sub New"
    Public Sub New(ByVal Container As IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region

#Region "Class Level Declarations"
    'implement the specialized update class
    Private WithEvents _UpdatePrevious As Update324

    'property fields
    Private _BackendDB As String
    Private _SystemDB As String

    ''' <summary>
    ''' Exists only for the duration of one Execute call and is disposed in its Finally block.
    ''' </summary>
    Private _OLEDBConnection As OleDbConnection
    ''' <summary>
    ''' Nothing means success so far; it is set either by a failed step, by the chained Update324,
    ''' or by the outer catch.
    ''' </summary>
    Private _FailedMessage As String

    ''' <summary>
    ''' Update325 needs the table that Update324 creates, so a database older than 3.24 is first
    ''' upgraded by the chained updater.
    ''' </summary>
    Private Const MINVERSION As String = "3.24"
    Private _CurrentVersion As String
#End Region

#Region "Properties"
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

#Region "Update methods"
    Private Function pUpdateTableStructures() As Boolean
        RaiseEvent UpdateProgress("Version 3.25: Updating table structures...")

        ' A False from the column step becomes False here; exceptions pass through to Execute.
        If Not pUpdateHelpWalkthroughTable() Then Return Nothing

        Return True

    End Function

    ''' <summary>
    ''' No data changes at this version; always succeeds.
    ''' </summary>
    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.25: Updating table data...")

        Return True

    End Function
    ''' <summary>
    ''' Adds six more flag columns and then seeds another row. An OleDbException, the generic
    ''' provider error too, is rethrown for Execute to report, as is any other exception.
    ''' </summary>
    Private Function pUpdateHelpWalkthroughTable() As Boolean
        Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteCond1", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteCond2", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteCond3", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteCond4", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteCond5", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteCond6", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing

            ' Execute never opens the connection, so it is opened here before the direct insert if
            ' it is still closed.
            Dim bConnClosed As Boolean = _OLEDBConnection.State = ConnectionState.Closed
            If bConnClosed Then
                _OLEDBConnection.Open()
            End If

            ' Adds a second seeded row rather than changing the row inserted by the 3.24 update.
            Dim OLEDBCmd As New OleDbCommand("INSERT INTO tblHelpWalkthroughProgress ( AlwaysOpenThis ) VALUES ( -1 )", _OLEDBConnection)
            OLEDBCmd.ExecuteNonQuery()
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case Else
                    Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Walkthrough Table", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Walkthrough Table", ex)
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Same contract as the 3.24 updater: True when the database ends at or past 3.25 without
    ''' error, with forceUpdate skipping the version check.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Try
            RaiseEvent UpdateStart("Version 3.25: Preparing to update...")

            _OLEDBConnection = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            'Check if forced update is not requested
            RaiseEvent UpdateProgress("Checking existing database version...")
            Dim curdbver As String = DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = curdbver

            ' For example, a database at "3.23" runs Update324, which itself runs Update323 only
            ' if its own check finds the version older than "3.23", and then gets the 3.25 steps.
            If Not forceUpdate AndAlso Not curdbver.Equals(MINVERSION) Then
                If IsOlderVersion(curdbver, MINVERSION) Then
                    _UpdatePrevious = New Update324()
                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB
                    If _UpdatePrevious.Execute(False) Then
                        'successful
                    Else
                        ' The inner updater's message is passed up unchanged; the Return still
                        ' runs Finally, which raises a second failure UpdateComplete.
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.24: Update failed!!!")
                        Return Nothing
                    End If
                ElseIf IsNewerVersion(curdbver, "3.25") Then
                    'version 3.25 has already been installed
                    RaiseEvent UpdateComplete("Version 3.25: Update already applied.")
                    'Return True? Indicates all is well....
                    Return True
                Else 'prior version is newer than MINVERSION but older than 3.25
                    '' go ahead and force this update, but not to 3.25 -- allow the overall updated to continue...
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.25: Preparing to update...")

            If _FailedMessage Is Nothing AndAlso Not pUpdateTableStructures() Then _FailedMessage = "Unable to update table structures."
            If _FailedMessage Is Nothing AndAlso Not pUpdateTableData() Then _FailedMessage = "Unable to update table data." _
                & Environment.NewLine & _FailedMessage

            If _FailedMessage Is Nothing Then
                ' Stamped only when both steps succeeded, so a failure leaves the version for a
                ' later retry.
                DatabaseVersion(_OLEDBConnection) = "3.25"
            End If

            RaiseEvent UpdateProgress("Version 3.25: Finishing update...")

            Try
                _OLEDBConnection.Close()
            Catch
            End Try
        Catch ex As Exception
            _FailedMessage = ex.Message & Environment.NewLine & "Stack: " & ex.StackTrace
        Finally
            ' Releases the connection and reports the outcome on every exit path, including the
            ' early Returns.
            RaiseEvent VisibleChange(True)
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.25: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.25 Update failed!!!")
            End If
        End Try

        Return _FailedMessage Is Nothing
    End Function
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Forwards all of Update324's status messages, including those it forwards from Update323, as
    ''' UpdateProgress of this update.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub

#End Region
End Class
