' Upgrades a database from version 3.23 to 3.24 by creating and seeding a table of boolean
' walkthrough-progress flags, then stamping the new version. Execute is the single entry point: it
' reads the current version, may first run Update323 so that updates apply in order, then runs the
' structure and data steps and writes "3.24". Every step after the version check is skipped once
' _FailedMessage is set, so that field is the only record of failure. Progress reaches the caller
' through events, and the chained updater's events are forwarded as UpdateProgress.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports PTPADO

Partial Public Class Update324
    Inherits System.ComponentModel.Component

#Region "Envents"
    Event UpdateComplete(ByVal StatusText As String)
    Event UpdateProgress(ByVal StatusText As String)
    Event UpdateStart(ByVal StatusText As String)
    ''' <summary>
    ''' Execute raises this only from its Finally block, always with True, once per run whatever the
    ''' outcome.
    ''' </summary>
    Event VisibleChange(ByVal Value As Boolean)
#End Region

#Region "Sub New"
    ''' <summary>
    ''' Lets a designer container own the component; the parameterless constructor runs first, so
    ''' InitializeComponent has run before the component is added.
    ''' </summary>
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
    Private WithEvents _UpdatePrevious As Update323

    'property fields
    Private _BackendDB As String
    ''' <summary>
    ''' Combined with _BackendDB by App.ConnectionString to build the connection, and also handed
    ''' unchanged to a chained Update323.
    ''' </summary>
    Private _SystemDB As String

    ''' <summary>
    ''' Created fresh in each Execute call and disposed and set to Nothing in its Finally, so it is
    ''' valid only while Execute is running.
    ''' </summary>
    Private _OLEDBConnection As OleDbConnection
    ''' <summary>
    ''' Nothing means no failure so far; the first failure text is kept and every later step checks
    ''' it before running.
    ''' </summary>
    Private _FailedMessage As String

    ''' <summary>
    ''' The version this update builds on; a database at any other version is either brought up to
    ''' it first or skipped.
    ''' </summary>
    Private Const MINVERSION As String = "3.23"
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

    ''' <summary>
    ''' Valid after Execute returns False; holds either a step message, a chained updater's message,
    ''' or an exception message plus its stack trace.
    ''' </summary>
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

#End Region

#Region "Update methods"
    ''' <summary>
    ''' Returns True only if the walkthrough table was fully created and seeded; exceptions from
    ''' that call are not caught here and reach Execute.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean
        RaiseEvent UpdateProgress("Version 3.24: Updating table structures...")

        ' Return Nothing from a Boolean function yields False, which Execute turns into "Unable to
        ' update table structures."
        If Not pCreateHelpWalkthroughTable() Then Return Nothing

        Return True

    End Function

    ''' <summary>
    ''' Makes no data changes at this version and always reports success, keeping the same step
    ''' shape as the other updaters.
    ''' </summary>
    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.24: Updating table data...")

        Return True

    End Function
    ''' <summary>
    ''' Builds the table and its flag columns in order, stopping with False at the first PTPADO call
    ''' that reports failure, then inserts one row. Any exception is wrapped with the method label
    ''' and rethrown.
    ''' </summary>
    Private Function pCreateHelpWalkthroughTable() As Boolean
        Try
            ' The table must exist before any AddColumn call, so this comes first; a False here
            ' skips all columns and the insert.
            If Not PTPADO.AddTable(_OLEDBConnection, "tblHelpWalkthroughProgress") Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "AlwaysOpenThis", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CompanyInfo", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "EmployeeInfo", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "EmployeeBillingRate", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "EmployeeHiddenInfo", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "EmployeeSecurityInfo", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "FinancialSettings", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "PaymentMethods", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "PastDueDates", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "ExpenseTypes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "BillingTypes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "VacationTypes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CreditCardTypes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "OvertimeRates", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteConditions", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "SiteConditionsDecriptions", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CityCounty", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CityCountyAreas", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CityCountyCounty", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CityCountyJurisdiction", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "EditableSettingsOther", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "WorkCodes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "ContactTitles", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "HiddenEmployeeCategories", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CommunicationType", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "ProjectTypes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "CrewChiefs", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "TaskTypes", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "Projects", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "MonumentDataLists", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "RegionalIndexing", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "RegionalIndexingDescription", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblHelpWalkthroughProgress", "LocalWorkstationSettings", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return Nothing

            ' The connection may still be closed at this point because Execute never opens it, so
            ' it is opened here only when needed before running a command directly.
            Dim bConnClosed As Boolean = _OLEDBConnection.State = ConnectionState.Closed
            If bConnClosed Then
                _OLEDBConnection.Open()
            End If

            ' Seeds one row with only AlwaysOpenThis set; -1 is how VB represents True, and the
            ' other flag columns get whatever the column definitions give them.
            Dim OLEDBCmd As New OleDbCommand("INSERT INTO tblHelpWalkthroughProgress ( AlwaysOpenThis ) VALUES ( -1 )", _OLEDBConnection)
            OLEDBCmd.ExecuteNonQuery()
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                ' Every OleDbException, the generic provider error too, is rethrown.
                Case Else
                    Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Walkthrough Table", ex)
            End Select
        Catch ex As Exception
            ' The wrapper keeps the original as InnerException and adds the method label, so
            ' Execute's catch records a message that names where it failed.
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Walkthrough Table", ex)
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns True when the database ends at or past 3.24 without error. With forceUpdate True the
    ''' version check is skipped and the 3.24 steps run whatever the stored version is.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Try
            RaiseEvent UpdateStart("Version 3.24: Preparing to update...")

            ' Each run builds its own connection from the current property values, so BackendDB
            ' and SystemDB must be set before calling.
            _OLEDBConnection = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            'Check if forced update is not requested
            RaiseEvent UpdateProgress("Checking existing database version...")
            Dim curdbver As String = DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = curdbver

            ' The version check is skipped when forced or when the database is exactly at
            ' MINVERSION. For example, a database at "3.22" that IsOlderVersion reports as older
            ' than "3.23" goes through Update323 first and then gets the 3.24 steps here.
            If Not forceUpdate AndAlso Not curdbver.Equals(MINVERSION) Then
                If IsOlderVersion(curdbver, MINVERSION) Then
                    ' The chained updater gets only the two path properties and builds its own
                    ' connection; assigning the WithEvents field wires its events to the
                    ' forwarding handler below.
                    _UpdatePrevious = New Update323()
                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB
                    If _UpdatePrevious.Execute(False) Then
                        'successful
                    Else
                        ' The Return still runs the Finally block, so the caller gets this
                        ' UpdateComplete and then a second, 3.24 failure UpdateComplete.
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.23: Update failed!!!")
                        Return Nothing
                    End If
                ElseIf IsNewerVersion(curdbver, "3.24") Then
                    'version 3.24 has already been installed
                    RaiseEvent UpdateComplete("Version 3.24: Update already applied.")
                    'Return True? Indicates all is well....
                    Return True
                Else 'prior version is newer than MINVERSION but older than 3.24
                    '' go ahead and force this update, but not to 3.24 -- allow the overall updated to continue...
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.24: Preparing to update...")

            ' Each step is attempted only while no failure is recorded, so a failed structure
            ' update also skips the data step and the version stamp.
            If _FailedMessage Is Nothing AndAlso Not pUpdateTableStructures() Then _FailedMessage = "Unable to update table structures."
            If _FailedMessage Is Nothing AndAlso Not pUpdateTableData() Then _FailedMessage = "Unable to update table data." _
                & Environment.NewLine & _FailedMessage

            If _FailedMessage Is Nothing Then
                ' The new version is written only after all steps succeed, so a failed run leaves
                ' the old version in place and a later run retries.
                DatabaseVersion(_OLEDBConnection) = "3.24"
            End If

            RaiseEvent UpdateProgress("Version 3.24: Finishing update...")

            Try
                ' Errors from closing are ignored so that a completed update is not reported as
                ' failed.
                _OLEDBConnection.Close()
            Catch
            End Try
        Catch ex As Exception
            ' Any exception from the steps, including the wrapped ones from the table method, ends
            ' up here; the stack trace is kept for diagnosis.
            _FailedMessage = ex.Message & Environment.NewLine & "Stack: " & ex.StackTrace
        Finally
            ' Runs on every path, including the early Returns, so the connection is always
            ' released and exactly one final UpdateComplete from this class is raised.
            RaiseEvent VisibleChange(True)
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.24: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.24 Update failed!!!")
            End If
        End Try

        ' Reached only when neither early Return was taken.
        Return _FailedMessage Is Nothing
    End Function
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Start, progress and completion messages from the chained updater are all turned into
    ''' UpdateProgress, so a listener sees them as steps inside this update rather than as its end.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub

#End Region

End Class
