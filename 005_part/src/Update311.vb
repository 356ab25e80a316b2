' Upgrades a backend database from version 3.10 to 3.11 over OleDb, reporting each stage to the
' caller through events. Execute builds a connection from App.ConnectionString and reads the
' stored version through PTPADO. Depending on that version, it first runs Update310 or returns
' early. It then runs the structure step and the data step, which rewrites two tblReports rows.
' The new version number is written only when no failure has been recorded. The outcome is the
' Boolean result plus FailedMessage, where Nothing means success.
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class Update311

    Public Event UpdateProgress(ByVal StatusText As String)
    '''<exclude/>
    Public Event VisibleChange(ByVal Value As Boolean)
    '''<exclude/>
    Public Event UpdateComplete(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)

    ''' <summary>
    ''' Assigned only when Execute chains to the earlier updater; its three status events are
    ''' forwarded by the handler at the end of the class.
    ''' </summary>
    Dim WithEvents _UpdatePrevious As Update310

#Region "   Form Member Variables"
    ''' <summary>
    ''' Passed to App.ConnectionString and copied onto the chained Update310, so set both properties
    ''' before calling Execute.
    ''' </summary>
    Private _BackendDB As String
    Private _SystemDB As String
    ''' <summary>
    ''' Created fresh by each Execute call and disposed and set to Nothing in its Finally block, so
    ''' it is Nothing between runs.
    ''' </summary>
    Private _OLEDBConnection As OleDbConnection
    ''' <summary>
    ''' Nothing means no failure; Execute resets it at the start and tests it before every step.
    ''' </summary>
    Private _FailedMessage As String
#End Region


#Region "   Constructors"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "   Constant Variables"
    ''' <summary>
    ''' A stored version equal to this value skips the chaining checks and goes straight to this
    ''' version's steps.
    ''' </summary>
    Private Const MINVERSION As String = "3.10"
    Private Const MYVERSION As String = "3.11"
    ''' <summary>
    ''' Only seeds the command built at the top of pUpdateMsgIntervals; every query there replaces
    ''' it with real text.
    ''' </summary>
    Private Const SQL As String = "SQL"
#End Region

    ''' <summary>
    ''' Holds the version read by the most recent Execute call.
    ''' </summary>
    Private _CurrentVersion As String

#Region "   Form Properties"

    ''' <summary>Get and sets the database name to update</summary>
    Public Property BackendDB() As String
        Get
            BackendDB = _BackendDB
        End Get
        Set(ByVal strValue As String)
            _BackendDB = strValue
        End Set
    End Property
    ''' <summary>Get and sets the system database name</summary>
    Public Property SystemDB() As String
        Get
            SystemDB = _SystemDB
        End Get
        Set(ByVal strValue As String)
            _SystemDB = strValue
        End Set
    End Property

    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

#End Region


#Region "   Form Private Methods"
    ''' <summary>
    ''' Only reports progress and returns True, so Execute never records a structure failure.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean

        RaiseEvent UpdateProgress("Version " & MYVERSION & ": Updating table structures...")


        Return True

    End Function

    Private Function pUpdateTableData() As Boolean

        RaiseEvent UpdateProgress("Version " & MYVERSION & ": Updating table data...")

        ' pUpdateReports either returns True or throws, so a failure reaches Execute's outer Catch
        ' rather than the False branch.
        If pUpdateReports() Then Return True

    End Function

    Private Function pUpdateReports() As Boolean

        RaiseEvent UpdateProgress("Version " & MYVERSION & ": Updating Reports...")
        Dim blnClose As Boolean
        Try
            ' Remembers whether this method opened the connection, so the Finally block closes
            ' only a connection it opened itself.
            blnClose = _OLEDBConnection.State = ConnectionState.Closed
            If blnClose Then _OLEDBConnection.Open()
            ' Both updates assign fixed values to rows chosen by ID, so running them again leaves
            ' the same result.
            Dim updReports1 As New OleDbCommand("UPDATE tblReports SET [By Date?] = TRUE WHERE (ID=75)", _OLEDBConnection)
            updReports1.ExecuteNonQuery()
            Dim updReports2 As New OleDbCommand("UPDATE tblReports SET [Report Types] = 'Weekly Time Sheet Summary (Emp., Date, Project)', [By Date?] = TRUE, [Report Name] = 'rptMMR', [View] = 'R', [Category] = 2 WHERE (ID=77)", _OLEDBConnection)
            updReports2.ExecuteNonQuery()
        Catch exOleDB As OleDbException
            ' All errors are rethrown with the method name appended.
            Select Case exOleDB.ErrorCode
                Case Else
                    Throw New Exception(exOleDB.Message() & Environment.NewLine & "Method: Update Reports", exOleDB)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message() & Environment.NewLine & "Method: Update Reports", ex)
        Finally
            ' Close errors are swallowed so they cannot replace the exception already being
            ' thrown.
            Try
                If blnClose Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try

        Return True
    End Function

    ''' <summary>
    ''' For each ID from 1 to 8 whose row is missing, inserts the matching interval name. For
    ''' example, if only ID 4 is absent, only 'Bi-Weekly' is inserted. The insert supplies only
    ''' Interval, so the ID the new row receives is left to the table.
    ''' </summary>
    Private Function pUpdateMsgIntervals() As Boolean
        Dim blnClose As Boolean
        Dim qryOleDb As New OleDbCommand(SQL, _OLEDBConnection)

        RaiseEvent UpdateProgress("Version " & MYVERSION & ": Updating Message Intervals...")
        Try
            blnClose = _OLEDBConnection.State = ConnectionState.Closed
            If blnClose Then _OLEDBConnection.Open()
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=1)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Once')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=2)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Daily')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=3)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Weekly')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=4)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Bi-Weekly')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=5)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Monthly')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=6)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Quarterly')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=7)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('6 Months')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
            qryOleDb = New OleDbCommand("SELECT COUNT([ID]) FROM tblMsgInterval WHERE ([ID]=8)", _OLEDBConnection)
            If CInt(qryOleDb.ExecuteScalar) = 0 Then
                qryOleDb = New OleDbCommand("INSERT INTO tblMsgInterval ([Interval]) VALUES ('Yearly')", _OLEDBConnection)
                qryOleDb.ExecuteNonQuery()
            End If
        Catch exOleDB As OleDbException
            Select Case exOleDB.ErrorCode
                ' This error code is ignored, so the remaining checks are skipped and the method
                ' still returns True.
                Case -2147467259
                    'Catch Duplicate Index key
                Case Else
                    ' Records the failure before throwing, so callers that read FailedMessage see
                    ' it even when the exception is handled elsewhere.
                    _FailedMessage = "Method: Update"
                    Throw New Exception(exOleDB.Message() & Environment.NewLine & "Method: Update", exOleDB)
            End Select
        Catch ex As Exception
            _FailedMessage = "Method: Update"
            Throw New Exception(ex.Message() & Environment.NewLine & "Method: Update", ex)
        Finally
            Try
                If blnClose Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try


        Return True


    End Function
#End Region

#Region "   Form Methods"
    ''' <summary>
    ''' Returns True when no failure was recorded. Passing forceUpdate as True skips the version
    ''' checks and runs this version's steps whatever version is stored.
    ''' </summary>
    Public Function Execute(Optional forceUpdate As Boolean = False) As Boolean
        Try
            Dim strCurrentVersion As String
            ' Clears the previous run's failure, which would otherwise block every step.
            _FailedMessage = Nothing

            RaiseEvent UpdateStart("Version " & MYVERSION & ": Preparing to update...")

            _OLEDBConnection = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")
            strCurrentVersion = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = strCurrentVersion
            ' For example, a stored "3.10" skips both checks. An older version first runs
            ' Update310, and a newer one returns early.
            If Not forceUpdate AndAlso Not strCurrentVersion.Equals(MINVERSION) Then
                If PTPADO.IsOlderVersion(strCurrentVersion, MINVERSION) Then
                    _UpdatePrevious = New Update310
                    _UpdatePrevious.BackendDB = Me._BackendDB
                    _UpdatePrevious.SystemDB = Me._SystemDB
                    ' On success the empty branch falls through to this version's steps; the
                    ' chained updater builds and releases its own connection.
                    If _UpdatePrevious.Execute(False) Then
                    Else
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version " & MYVERSION & ": Update failed!!!")
                        ' The Finally block still runs on this early return, so listeners also
                        ' receive its UpdateComplete message.
                        Return False
                    End If
                ElseIf PTPADO.IsNewerVersion(strCurrentVersion, MYVERSION) Then
                    RaiseEvent UpdateComplete("Version " & MYVERSION & ": Update already applied.")
                    Return True
                End If
            End If

            RaiseEvent UpdateProgress("Version " & MYVERSION & ": Preparing to update...")

            ' Each step runs only while no failure is recorded, so a failed step stops the ones
            ' after it.
            If _FailedMessage Is Nothing Then
                If pUpdateTableStructures() = False Then
                    _FailedMessage = "Unable to update table structures."
                End If
            End If
            If _FailedMessage Is Nothing Then
                If pUpdateTableData() = False Then
                    ' Prepends to any existing text so detail already recorded is kept under the
                    ' summary.
                    _FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
                End If
            End If

            If _FailedMessage Is Nothing Then
                ' Writing the version last means that a failed or thrown step leaves the old
                ' version stored, so the update can run again.
                PTPADO.DatabaseVersion(_OLEDBConnection) = MYVERSION
            End If

            RaiseEvent UpdateProgress("Version " & MYVERSION & ": Finishing update...")
            Try
                _OLEDBConnection.Close()
            Catch

            End Try

        Catch ex As Exception
            ' Wrapped exceptions from the data step land here. Because the throw happens before
            ' the version write, the stored version stays unchanged.
            _FailedMessage = ex.Message & Environment.NewLine & "Stack: " & ex.StackTrace
        Finally
            ' Raised on every exit path, including the early returns.
            RaiseEvent VisibleChange(True)
            ' Disposing and clearing the field lets the next Execute call start with a new
            ' connection.
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If
            ' Decides the final status message from the same test as the return value.
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version " & MYVERSION & ": Update completed.")
            Else
                RaiseEvent UpdateComplete("Version " & MYVERSION & " Update failed!!!")
            End If
        End Try
        Return _FailedMessage Is Nothing
    End Function
#End Region

    ''' <summary>
    ''' Forwards all three of the earlier updater's events as UpdateProgress, so its completion
    ''' message does not signal the end of this update to listeners.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _
            _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub

End Class
