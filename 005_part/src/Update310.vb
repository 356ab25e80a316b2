' Upgrades an OLE DB database to version 3.10. Execute builds a connection from SystemDB and
' BackendDB and reads the stored version. When that version is older than 3.00, it first runs
' Update300 on the same paths and forwards that update's events as progress; when the version is
' newer than 3.10, it stops without changes. It then runs the structure phase (new tables, then
' new or altered columns) and the data phase (global settings, then report rows). It writes 3.10
' as the version only when no failure was recorded. All private steps share the one connection
' field, which exists only while Execute runs, and any failure text ends up in FailedMessage,
' which decides the return value.
Imports System.Data.OleDb
Public Class Update310
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Lets a designer container own this component, so disposing the container disposes it too;
    ''' the rest of construction is delegated to the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent is empty, so a new instance has no paths set; BackendDB and SystemDB
    ''' must be assigned before Execute is called.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit Dispose path releases the components container; when disposing is
        ' False, the call goes straight to the base class.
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub
    ''' <summary>
    ''' Raised once with True from Execute's Finally, so it fires whether the update succeeded,
    ''' failed or was skipped.
    ''' </summary>
    Public Event VisibleChange(ByVal Value As Boolean)
    ''' <summary>
    ''' Carries each step's status text, and also every Start, Progress and Complete message
    ''' forwarded from the chained Update300.
    ''' </summary>
    Public Event UpdateProgress(ByVal StatusText As String)
    ''' <summary>
    ''' Execute's Finally always raises this; on the early-return paths an extra UpdateComplete is
    ''' raised first, so listeners receive it twice there.
    ''' </summary>
    Public Event UpdateComplete(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)

#Region "   Class Level Declarations"
    ''' <summary>
    ''' Declared WithEvents so the handler at the end of the class can forward the earlier update's
    ''' events; it is assigned only when the database is older than MINVERSION.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update300
    ''' <summary>
    ''' This path and SystemDB feed App.ConnectionString and are copied to the chained Update300.
    ''' </summary>
    Private _BackendDB As String
    Private _SystemDB As String
    ''' <summary>
    ''' Created fresh by each Execute call and disposed and cleared in its Finally; every private
    ''' step uses it, so those steps work only while Execute is running.
    ''' </summary>
    Private _OLEDBConnection As OleDbConnection
    ''' <summary>
    ''' Nothing means no failure; Execute resets it on entry, and whether it is still Nothing
    ''' decides both the version stamp and Execute's return value.
    ''' </summary>
    Private _FailedMessage As String
    ''' <summary>
    ''' The version this update builds on; a database reporting exactly this string skips the
    ''' version comparison and goes straight to the 3.10 steps.
    ''' </summary>
    Private Const MINVERSION As String = "3.00"
    Private _CurrentVersion As String
#End Region
    Public Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property
    Public Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the reason after Execute returns False; when Update300 fails, it holds that update's
    ''' own message.
    ''' </summary>
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property
    ''' <summary>
    ''' Creates the new tables before changing existing ones; the first helper that returns False
    ''' stops the chain so later steps never run, while thrown exceptions pass up to Execute's
    ''' Catch.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean
        RaiseEvent UpdateProgress("Version 3.10: Updating table structures...")
        If Not pCreateVacationRatesTable() Then Return False
        If Not pCreateMessageIntervalTable() Then Return False
        If Not pCreateScheduledMessagesTable() Then Return False
        If Not pCreateCoordZonesTable() Then Return False
        If Not pUpdateEmployeesTable() Then Return False
        If Not pUpdateMonumentsTable() Then Return False
        Return True
    End Function
    ''' <summary>
    ''' pUpdateReports runs only if every setting insert succeeded or was skipped because the
    ''' setting already exists.
    ''' </summary>
    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.10: Updating table data...")
        If Not pUpdateGlobalSettings() Then Return False
        If Not pUpdateReports() Then Return False
        Return True
    End Function
    Private Function pUpdateEmployeesTable() As Boolean
        Try
            RaiseEvent UpdateProgress("Version 3.10: Updating Employees Table...")
            ' A False result from AddColumn fails the whole structure phase without an exception
            ' being raised.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblEmployees", "VacationRate", PTPADO.ColumnTypeEnum.SingleColumnType, 0, False, False) Then Return False
            ' Opens the connection if it is closed and leaves it open for later steps; Execute
            ' closes and disposes it at the end.
            Dim blnClose As Boolean = _OLEDBConnection.State = ConnectionState.Closed
            If blnClose Then _OLEDBConnection.Open()
        Catch sqlEx As OleDbException
            '   Duplicate column names are okay
            Select Case sqlEx.ErrorCode
                ' Swallowing this code lets execution fall through to Return True, so this error
                ' counts as success here, whereas pUpdateMonumentsTable treats the same code as
                ' failure.
                Case -2147467259   'Column already exists
                Case Else
                    ' Wraps the error with the method name so Execute's stored message shows which
                    ' step failed; the original exception stays available as InnerException.
                    Throw New Exception(sqlEx.Message & _
                        Environment.NewLine & "Method: Update Employees Table", sqlEx)
            End Select
        Catch ex As Exception
            '   Re-throw the exception
            Throw New Exception(ex.Message & _
                Environment.NewLine & "Method: Update Employees Table", ex)
        End Try
        Return True
    End Function
    Private Function pUpdateMonumentsTable() As Boolean
        Try
            RaiseEvent UpdateProgress("Version 3.10: Updating Monuments Table...")
            ' Columns that already exist are skipped by AddColumn. An error with the generic code on
            ' any call here ends the method with False.
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblMonuments", "Latitude", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblMonuments", "Longitude", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
            ' Latitude and Longitude are altered in place to 50-character text; of the new
            ' columns, the three factor columns are Double, and Convergence, CoordZone and
            ' CoordZoneID are 50-character text.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "ScaleFactor", PTPADO.ColumnTypeEnum.DoubleColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "ElevationFactor", PTPADO.ColumnTypeEnum.DoubleColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "CombinedFactor", PTPADO.ColumnTypeEnum.DoubleColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Convergence", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "CoordZone", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "CoordZoneID", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
            Dim blnClose As Boolean = _OLEDBConnection.State = ConnectionState.Closed
            If blnClose Then _OLEDBConnection.Open()
        Catch sqlEx As OleDbException
            '   Duplicate column names are okay
            Select Case sqlEx.ErrorCode
                ' Returning False here makes Execute record "Unable to update table structures."
                ' and skip the data phase.
                Case -2147467259   'Column change failed
                    Return False
                Case Else
                    Throw New Exception(sqlEx.Message & _
                        Environment.NewLine & "Method: Update Monuments Table", sqlEx)
            End Select
        Catch ex As Exception
            '   Re-throw the exception
            Throw New Exception(ex.Message & _
                Environment.NewLine & "Method: Update Monuments Table", ex)
        End Try
        Return True
    End Function
    Private Function pSettingExists(ByVal settingName As String) As Boolean
        ' The ? placeholder is positional, so OLE DB binds the value by order and the parameter
        ' name is only a label; the setting name never becomes part of the SQL text.
        Dim tmpCmnd As New OleDbCommand("SELECT COUNT(*) FROM GlobalSettings WHERE ([SettingName]=?)", _OLEDBConnection)
        tmpCmnd.Parameters.AddWithValue("SettingName", settingName)
        ' Needs an open connection, which pUpdateGlobalSettings provides. For example, a name with
        ' no rows gives COUNT 0, so the result is False and the caller inserts the setting.
        Return CType(tmpCmnd.ExecuteScalar, Integer) > 0
    End Function
    Private Function pCreateVacationRatesTable() As Boolean
        Try
            RaiseEvent UpdateProgress("Version 3.10: Creating Vacation Rates Table...")
            ' Stops with False at the first helper that reports failure; nothing here undoes a
            ' table or columns already added.
            If Not PTPADO.AddTable(_OLEDBConnection, "tblVacationRates") Then Return False
            ' The ID key is an AutoNumber that passes True for both flags, while every data column
            ' in this class passes False for both; only text columns pass a length, and all other
            ' types pass 0.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblVacationRates", "ID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblVacationRates", "Rate", PTPADO.ColumnTypeEnum.SingleColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblVacationRates", "Description", PTPADO.ColumnTypeEnum.TextColumnType, 255, False, False) Then Return False
        Catch ex As Exception
            ' Set just before the throw, but Execute's Catch then replaces it with the wrapped
            ' exception's message and stack trace.
            _FailedMessage = "Method: Create"
            '   Re-throw the exception
            Throw New Exception(ex.Message & _
                Environment.NewLine & "Method: Create Vacation Rates Table", ex)
        End Try
        Return True
    End Function
    Private Function pCreateMessageIntervalTable() As Boolean
        Try
            RaiseEvent UpdateProgress("Version 3.10: Creating Message Interval Table...")
            ' Same pattern as the vacation rates table: the table first, then an AutoNumber ID,
            ' then one 255-character text column.
            If Not PTPADO.AddTable(_OLEDBConnection, "tblMsgInterval") Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMsgInterval", "ID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMsgInterval", "Interval", PTPADO.ColumnTypeEnum.TextColumnType, 255, False, False) Then Return False
        Catch ex As Exception
            _FailedMessage = "Method: Create"
            '   Re-throw the exception
            Throw New Exception(ex.Message & _
                Environment.NewLine & "Method: Create Message Interval Table", ex)
        End Try
        Return True
    End Function
    Private Function pCreateScheduledMessagesTable() As Boolean
        Try
            RaiseEvent UpdateProgress("Version 3.10: Creating Scheduled Messages Table...")
            ' Creates the table, an AutoNumber ID and twenty more columns, in the order of these
            ' calls; any single False result leaves the columns added so far in place and fails
            ' the structure phase.
            If Not PTPADO.AddTable(_OLEDBConnection, "tblMessagesScheduled") Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "ID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "11", PTPADO.ColumnTypeEnum.MemoColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "21", PTPADO.ColumnTypeEnum.MemoColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "ToList", PTPADO.ColumnTypeEnum.MemoColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "22", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "23", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "24", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "31", PTPADO.ColumnTypeEnum.DateColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "32", PTPADO.ColumnTypeEnum.DateColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "33", PTPADO.ColumnTypeEnum.DateColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "41", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "42", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "43", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "44", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "45", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "SenderDeletedMsg", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "RecipientDeletedMsg", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "Important", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "NoNotifyMsg", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "WorkCode", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMessagesScheduled", "Interval", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, False, False) Then Return False
        Catch ex As Exception
            _FailedMessage = "Method: Create"
            '   Re-throw the exception
            Throw New Exception(ex.Message & _
                Environment.NewLine & "Method: Create Scheduled Messages Table", ex)
        End Try
        Return True
    End Function
    Private Function pCreateCoordZonesTable() As Boolean
        Try
            RaiseEvent UpdateProgress("Version 3.10: Creating Coordinate Zones Table...")
            ' Created before pUpdateMonumentsTable runs, which then adds CoordZone and CoordZoneID
            ' to tblMonuments with the same text type and length of 50.
            If Not PTPADO.AddTable(_OLEDBConnection, "tblCoordZones") Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCoordZones", "ID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCoordZones", "CoordZone", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCoordZones", "CoordZoneID", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Return False
        Catch ex As Exception
            _FailedMessage = "Method: Create"
            '   Re-throw the exception
            Throw New Exception(ex.Message & _
                Environment.NewLine & "Method: Create Coordinate Zones Table", ex)
        End Try
        Return True
    End Function
    Private Function pUpdateGlobalSettings() As Boolean
        RaiseEvent UpdateProgress("Version 3.10: Updating Global Settings...")
        ' Declared outside both Try blocks so the Finally can see whether this method opened the
        ' connection.
        Dim blnClose As Boolean
        Try
            Dim tmpCmnd As New OleDbCommand
            Try
                ' The connection is closed in Finally only when this method opened it, so a
                ' connection that was already open stays open.
                blnClose = _OLEDBConnection.State = ConnectionState.Closed
                If blnClose Then _OLEDBConnection.Open()
                ' Each insert is skipped when its setting already exists. An OleDbException on one
                ' insert skips the inserts after it.
                tmpCmnd = New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES ('wcHoliday', '054')", _OLEDBConnection)
                ' The INSERT is built whatever the check finds, but it runs only when the setting
                ' name has no row, so a rerun leaves existing setting values untouched.
                If Not pSettingExists("wcHoliday") Then tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES ('wcSick', '056')", _OLEDBConnection)
                If Not pSettingExists("wcSick") Then tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES ('wcTimeOff', '057')", _OLEDBConnection)
                If Not pSettingExists("wcTimeOff") Then tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES ('wcVacation', '054')", _OLEDBConnection)
                If Not pSettingExists("wcVacation") Then tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES ('SpareFieldsTab', 'FEMA')", _OLEDBConnection)
                If Not pSettingExists("SpareFieldsTab") Then tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
            Catch sqlEx As OleDbException
                '   Duplicate column names are okay
                Select Case sqlEx.ErrorCode
                    ' Any of the five inserts failing with this code ends the method with False.
                    Case -2147467259   'Column already exists
                        Return False
                    Case Else
                        ' Set just before the throw; Execute's Catch replaces it with the wrapped
                        ' exception's message and stack trace.
                        _FailedMessage = "Method: Update"
                        Throw New Exception(sqlEx.Message & _
                            Environment.NewLine & "Method: Update Global Settings", sqlEx)
                End Select
            Catch ex As Exception
                _FailedMessage = "Method: Update"
                '   Re-throw the exception
                Throw New Exception(ex.Message & _
                    Environment.NewLine & "Method: Update Global Settings", ex)
            End Try
        Finally
            Try
                ' Errors from Close are swallowed, so a failed close cannot replace the return
                ' value or an exception already on its way out.
                If blnClose Then _OLEDBConnection.Close()
            Catch
                '   Do nothing.
                '   This event sometime hangs indefinitely if the conn is not closed.
                '   This try is to prevent that.
            End Try
        End Try
        ' Reached only when every insert either ran or was skipped; the Return False and the
        ' throws leave earlier, through the Finally.
        Return True
    End Function
    Private Function pUpdateReports() As Boolean
        RaiseEvent UpdateProgress("Version 3.10: Updating Reports...")
        Dim blnClose As Boolean
        Try
            Dim tmpCmnd As New OleDbCommand
            '   Remove duplicate report
            Try
                ' Same open-if-closed rule as pUpdateGlobalSettings, so a connection the caller
                ' already opened is left open.
                blnClose = _OLEDBConnection.State = ConnectionState.Closed
                If blnClose Then _OLEDBConnection.Open()
                tmpCmnd = New OleDbCommand("SELECT COUNT([ID]) FROM tblReports WHERE ([ID]=102)", _OLEDBConnection)
                ' Report IDs are fixed, so ID 102 is inserted only when its count is 0; on a
                ' second run the count is 1 and nothing is added.
                If CType(tmpCmnd.ExecuteScalar, Integer) = 0 Then
                    ' Both new report rows share the view, category and flag values and differ
                    ' only in ID, type text and report name.
                    tmpCmnd = New OleDbCommand("INSERT INTO tblReports ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [42]) VALUES (102, 'Weekly Payroll Summary OT Calculated Daily', 'rptWeeklySummaryDailyOvertime', 'F', 2, -1, 0)", _OLEDBConnection)
                    tmpCmnd.ExecuteNonQuery()
                End If
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("SELECT COUNT([ID]) FROM tblReports WHERE ([ID]=103)", _OLEDBConnection)
                ' The ID 103 check runs only if the ID 102 step raised no exception, because any
                ' exception leaves this Try block.
                If CType(tmpCmnd.ExecuteScalar, Integer) = 0 Then
                    tmpCmnd = New OleDbCommand("INSERT INTO tblReports ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [42]) VALUES (103, 'Weekly Payroll Summary OT Calculated Weekly', 'rptWeeklySummaryWeeklyOvertime', 'F', 2, -1, 0)", _OLEDBConnection)
                    tmpCmnd.ExecuteNonQuery()
                End If
                '--------------------------------------------------------------------
            Catch sqlEx As OleDbException
                '   Duplicate column names are okay
                Select Case sqlEx.ErrorCode
                    ' This code is ignored and the method still returns True, so pUpdateReports
                    ' can only return True or throw.
                    Case -2147467259   'Column already exists
                    Case Else
                        Throw New Exception(sqlEx.Message & _
                            Environment.NewLine & "Method: Update Reports", sqlEx)
                End Select
            Catch ex As Exception
                '   Re-throw the exception
                Throw New Exception(ex.Message & _
                    Environment.NewLine & "Method: Update Reports", ex)
            End Try
        Finally
            Try
                If blnClose Then _OLEDBConnection.Close()
            Catch
                '   Do nothing.
                '   This event sometime hangs indefinitely if the conn is not closed.
                '   This try is to prevent that.
            End Try
        End Try
        Return True
    End Function
    Private Function pUpdateProjectMenuList() As Boolean
        RaiseEvent UpdateProgress("Version 3.10: Updating Project Menu List...")
        Dim blnClose As Boolean
        Try
            Dim tmpCmnd As New OleDbCommand
            '   Reset positions of System Alerts and Browse Projects Buttons
            Try
                blnClose = _OLEDBConnection.State = ConnectionState.Closed
                If blnClose Then _OLEDBConnection.Open()
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [TabsB] = '2' WHERE ([ID]=19)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [TabsB] = '3' WHERE ([ID]=2)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [TabsB] = '4' WHERE ([ID]=18)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [TabsB] = '5' WHERE ([ID]=3)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [TabsB] = '6' WHERE ([ID]=20)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [TabsB] = '7' WHERE ([ID]=21)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [Tabs] = 'Task List', [TabsB] = '8' WHERE ([ID]=25)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [Tabs] = 'Image Maps', [TabsB] = '8' WHERE ([ID]=26)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                '   'Hourly Billing Rates'
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [Tabs] = 'Hourly Billing Rates' WHERE ([ID]=15)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
                '--------------------------------------------------------------------
                '   Remove menu link to tblMsgList
                tmpCmnd = New OleDbCommand("UPDATE PullDownLists SET [Tabs] NULL, [TabsA] NULL, [TabsB] NULL WHERE ([ID]=11)", _OLEDBConnection)
                tmpCmnd.ExecuteNonQuery()
            Catch sqlEx As OleDbException
                '   Duplicate column names are okay
                Select Case sqlEx.ErrorCode
                    Case -2147467259   'Column already exists
                    Case Else
                        _FailedMessage = "Method: Update Project Menu List"
                        Throw New Exception(sqlEx.Message & _
                            Environment.NewLine & "Method: Update Project Menu List", sqlEx)
                End Select
            Catch ex As Exception
                _FailedMessage = "Method: Update Project Menu List"
                '   Re-throw the exception
                Throw New Exception(ex.Message & _
                    Environment.NewLine & "Method: Update Project Menu List", ex)
            End Try
        Finally
            Try
                If blnClose Then _OLEDBConnection.Close()
            Catch
                '   Do nothing.
                '   This event sometime hangs indefinitely if the conn is not closed.
                '   This try is to prevent that.
            End Try
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Passing True for forceUpdate skips the whole version check, so the 3.10 steps run on
    ''' whatever version the database holds.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Try
            ' Cleared first because the field is kept between calls and the final result is
            ' computed from it.
            _FailedMessage = Nothing
            RaiseEvent UpdateStart("Version 3.10: Preparing to update...")

            ' The connection is only constructed here, not opened; the steps open it when they
            ' find it closed.
            _OLEDBConnection = New OleDbConnection( _
                App.ConnectionString(_SystemDB, _BackendDB))

            '   Check to see if the MINVERSION needs to apply updates first
            RaiseEvent UpdateProgress("Checking existing database version...")
            ' The version is kept as a string; an exact match with MINVERSION bypasses both
            ' version comparisons.
            Dim tmpCurrentVersion As String = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = tmpCurrentVersion
            ' Example: a version that IsOlderVersion places before 3.00 runs Update300 first, one
            ' that IsNewerVersion places after 3.10 returns at once, and any other version falls
            ' through to the 3.10 steps.
            If Not forceUpdate AndAlso Not tmpCurrentVersion.Equals(MINVERSION) Then
                '    Do not run update on dated version
                If PTPADO.IsOlderVersion(tmpCurrentVersion, MINVERSION) Then
                    '   prepare and run MINVERSION (one version before this version)
                    _UpdatePrevious = New Update300
                    ' The chained update receives the same two paths that this update uses.
                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB
                    '   Run previous update
                    If Not _UpdatePrevious.Execute(False) Then
                        ' Copies the earlier update's reason; the Finally still runs after this
                        ' return, raising VisibleChange and another UpdateComplete whose text
                        ' depends on the copied message.
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.00: Update failed!!!")
                        Return False
                    End If
                ElseIf PTPADO.IsNewerVersion(tmpCurrentVersion, "3.10") Then
                    '   SKIP Update310 because DB version is newer than this update
                    RaiseEvent UpdateComplete("Version 3.10: Update already applied.")
                    ' The Finally still runs, so listeners also receive "Update completed."
                    ' because no failure was recorded.
                    Return True
                End If
            End If
            RaiseEvent UpdateProgress("Version 3.10: Preparing to update...")

            '   Ensure thare are no errors logged from the previous version update
            If _FailedMessage Is Nothing AndAlso Not pUpdateTableStructures() Then _FailedMessage = "Unable to update table structures."
            ' The text appended after the first line is whatever _FailedMessage holds once
            ' pUpdateTableData has returned.
            If _FailedMessage Is Nothing AndAlso Not pUpdateTableData() Then _FailedMessage = "Unable to update table data." & _
                Environment.NewLine & _FailedMessage

            If _FailedMessage Is Nothing Then
                ' The version is written only after both phases succeed, so a failed run keeps the
                ' old version and the next run takes the same path again.
                PTPADO.DatabaseVersion(_OLEDBConnection) = "3.10"
            End If

            RaiseEvent UpdateProgress("Version 3.10: Finishing update...")
            Try
                _OLEDBConnection.Close()
            Catch
                '   No need to throw an error
            End Try
        Catch ex As Exception
            ' Any exception from the steps, including their wrapped ones, ends up here: its
            ' message and stack trace replace whatever a step set, and Execute returns False
            ' instead of throwing.
            _FailedMessage = ex.Message & _
                Environment.NewLine & "Stack: " & ex.StackTrace
        Finally
            RaiseEvent VisibleChange(True)
            ' Disposes and clears the connection on every path, so the field is Nothing between
            ' calls.
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.10: Update completed.")
            Else
                '   Keep form visible indicating an error occured
                RaiseEvent UpdateComplete("Version 3.10 Update failed!!!")
            End If
        End Try
        ' True exactly when no step recorded a failure message.
        Return _FailedMessage Is Nothing
    End Function

    ''' <summary>
    ''' One handler covers all three Update300 events and re-raises each as UpdateProgress, so the
    ''' earlier update never triggers this class's own UpdateStart or UpdateComplete.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart
        RaiseEvent UpdateProgress(StatusText)
    End Sub
End Class
