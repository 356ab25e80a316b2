' Upgrades a database from version 2.74 to 2.75 through one public call, Execute. Execute builds
' an OleDb connection from SystemDB and BackendDB, checks the stored version, and then runs three
' stages in order: schema changes, a reload of tblReports, and a reload of tblHelp. Each stage
' runs only while _FailedMessage is still Nothing, and the version is written as 2.75 only when
' all three succeed. The shared connection field is created by Execute and cleared when it ends,
' so the private steps work only during that call. Progress is reported through the UpdateStart,
' UpdateProgress and UpdateComplete events, and the reason for a failure is left in FailedMessage.
Option Explicit On 

Imports System.Data.OleDb

Public Class Update275
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Execute goes straight on to the update when the stored version equals this text exactly; any
    ''' other version goes through PTPADO's older and newer comparisons first.
    ''' </summary>
    Private Const MINVERSION As String = "2.74"
    ''' <summary>
    ''' Holds the version read at the start of Execute; it is overwritten on each call and not
    ''' cleared afterwards.
    ''' </summary>
    Private _CurrentVersion As String
    Private _BackendDB As String
    Private _SystemDB As String
    ''' <summary>
    ''' Exists only while Execute runs, which creates it and sets it back to Nothing in its Finally
    ''' block; the private update steps and both data adapters all use this one connection.
    ''' </summary>
    Private _OLEDBConnection As OleDb.OleDbConnection
    ''' <summary>
    ''' Nothing means no failure so far; Execute clears it at the start and each later stage checks
    ''' it before running, so the first failure message set is the one kept.
    ''' </summary>
    Private _FailedMessage As String

    ''' <summary>
    ''' Passed with SystemDB to App.ConnectionString when Execute builds the connection, so both
    ''' should be set before calling Execute.
    ''' </summary>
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
    ''' Read after Execute returns False to learn why; it holds either a fixed stage message or the
    ''' message of an exception caught in Execute.
    ''' </summary>
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

    Public Event UpdateComplete(ByVal StatusText As String)
    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)

    Private Function pUpdateTableStructures() As Boolean
        'Update existing tables
        '=====Update Structures Start=====
        RaiseEvent UpdateProgress("Version 2.75: Updating table structures...")
        ' Stages run in a fixed order; when one returns False, Exit Try skips Return True and the
        ' function falls through to its default result of False, so later tables are not touched
        ' while changes already made stay in place.
        Try
            '=======================================
            '=========Add tblMonuments Start=========
            If pCreateMonumentsTable() = False Then Exit Try
            '=========Add tblMonuments End=========
            '=======================================

            '==================================
            If pUpdateTable3() = False Then Exit Try
            '==================================
            '==================================
            '=========Projects Table Start=========
            If pUpdateProjectsTable() = False Then Exit Try
            '=========Projects Table End=========
            '====================================
            '=====================================
            '=========Contacts Table Start=========
            If pUpdateContactsTable() = False Then Exit Try
            '=========Contacts Table End=========
            '====================================
            '=====================================
            '=========Invoices Table Start=========
            If pUpdateInvoicesTable() = False Then Exit Try
            '=========Invoices Table End=========
            '====================================

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function pUpdateReports() As Boolean

        Const SQLDelete As String = "DELETE FROM tblReports"

        Dim blnClose As Boolean
        ' The delete command and the adapter share _OLEDBConnection, so the delete and the reload
        ' happen on the same connection.
        Dim sqlDelCmd As New OleDbCommand(SQLDelete, _OLEDBConnection)
        Dim sDataSet As New DataSet

        'Create empty dataset
        Dim ourDS As New Update275Dataset

        RaiseEvent UpdateProgress("Version 2.75: Updating reports...")

        Try
            ' Only a connection this method opened is closed in Finally, so a connection that was
            ' already open stays open for the caller.
            blnClose = _OLEDBConnection.State = ConnectionState.Closed
            If blnClose Then _OLEDBConnection.Open()

            'Delete table
            sqlDelCmd.ExecuteNonQuery()
            'Open data source into dataset
            Dim oStream As System.IO.Stream
            ' The replacement rows come from an XML resource embedded in this assembly, read into
            ' an untyped DataSet whose table is then looked up by name.
            oStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("ReportsUpdate275.xml")
            sDataSet.ReadXml(oStream)
            oStream.Close()

            'Fill empty dataset schema
            da_tblReports.Fill(ourDS.tblReports)

            For Each oRow As DataRow In sDataSet.Tables("tblReports").Rows
                For Each oColumn As DataColumn In sDataSet.Tables("tblReports").Columns
                    ' Empty strings become DBNull before import, so a value of "" in any column is
                    ' stored as null while "Summary" is kept; values that are already DBNull are
                    ' skipped because CStr cannot convert them.
                    If Not IsDBNull(oRow(oColumn)) AndAlso CStr(oRow(oColumn)).Length = 0 Then
                        oRow(oColumn) = DBNull.Value
                    End If
                Next
                ' ImportRow copies each XML row into the typed table, matching columns by name, so
                ' the XML must use tblReports' column names.
                ourDS.tblReports.ImportRow(oRow)
            Next

            ' Writes the imported rows through the adapter, whose commands Execute pointed at
            ' _OLEDBConnection before this step runs.
            da_tblReports.Update(ourDS.tblReports)

        Catch myException As OleDbException
            Select Case myException.ErrorCode
                ' Any OleDbException with this code makes the method return False, so Execute
                ' records the failure and skips the help update and the version write.
                Case -2147467259
                    Return False
                Case Else
                    'This section contains the specific error codes 
                    'for a given operation. 
                    Throw myException
            End Select

        Catch ex As Exception
            Throw ex

        Finally
            'Close Connection
            Try
                ' Errors while closing are ignored so they cannot replace the result or an
                ' exception already being thrown.
                If blnClose Then _OLEDBConnection.Close()
            Catch
            End Try
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Same delete-and-reload steps as pUpdateReports, applied to tblHelp from HelpUpdate275.xml;
    ''' it has no OleDbException case, so it either returns True or throws, and Execute turns a
    ''' throw into FailedMessage.
    ''' </summary>
    Private Function pUpdateHelp() As Boolean

        Const SQLDelete As String = "DELETE FROM tblHelp"

        Dim blnClose As Boolean
        Dim sqlDelCmd As New OleDbCommand(SQLDelete, _OLEDBConnection)
        Dim sDataSet As New DataSet

        'Create empty dataset
        Dim ourDS As New Update275Dataset

        RaiseEvent UpdateProgress("Version 2.75: Updating help...")

        Try
            blnClose = _OLEDBConnection.State = ConnectionState.Closed
            If blnClose Then _OLEDBConnection.Open()

            'Delete
            sqlDelCmd.ExecuteNonQuery()
            'Insert
            Dim oStream As System.IO.Stream
            oStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("HelpUpdate275.xml")
            sDataSet.ReadXml(oStream)
            oStream.Close()

            'Fill empty dataset schema
            da_tblHelp.Fill(ourDS.tblHelp)

            For Each oRow As DataRow In sDataSet.Tables("tblHelp").Rows
                For Each oColumn As DataColumn In sDataSet.Tables("tblHelp").Columns
                    If Not IsDBNull(oRow(oColumn)) AndAlso CStr(oRow(oColumn)).Length = 0 Then
                        oRow(oColumn) = DBNull.Value
                    End If
                Next
                ourDS.tblHelp.ImportRow(oRow)
            Next

            da_tblHelp.Update(ourDS.tblHelp)

        Catch ex As Exception
            Throw ex

        Finally
            'Close Connection
            Try
                If blnClose Then _OLEDBConnection.Close()
            Catch
            End Try
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Creates tblMonuments and then adds its columns one call at a time; the first PTPADO call
    ''' that returns False ends the method with False, leaving the table with only the columns added
    ''' before that call.
    ''' </summary>
    Private Function pCreateMonumentsTable() As Boolean
        Try
            ' Add tblMonuments
            If Not PTPADO.AddTable(_OLEDBConnection, "tblMonuments") Then Exit Try
            ' PointID is added with both trailing flags True and PointName with True, False;
            ' columns called without size and flag arguments take PTPADO.AddColumn's defaults.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "PointID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "PointName", PTPADO.ColumnTypeEnum.TextColumnType, 50, True, False) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "VerticalControl", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "HorizontalControl", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Latitude", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Longitude", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Northing", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Easting", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Ortho", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "HorizontalDatum", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "VerticalDatum", PTPADO.ColumnTypeEnum.DoubleColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "HorizontalMethod", PTPADO.ColumnTypeEnum.IntegerColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "VerticalMethod", PTPADO.ColumnTypeEnum.IntegerColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "SectionTownshipRange", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "MonumentType", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "MonumentCondition", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "MonumentSetBy", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "MonumentDateSet", PTPADO.ColumnTypeEnum.DateColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "MonumentDescription", PTPADO.ColumnTypeEnum.MemoColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "SiteDescription", PTPADO.ColumnTypeEnum.MemoColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "CrossReferences", PTPADO.ColumnTypeEnum.MemoColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "FieldTies", PTPADO.ColumnTypeEnum.MemoColumnType) Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "Comments", PTPADO.ColumnTypeEnum.MemoColumnType) Then Exit Try

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function pUpdateTable3() As Boolean
        Try
            'Add column WorkCode
            If Not PTPADO.AddColumn(_OLEDBConnection, "Table3", "WorkCode", PTPADO.ColumnTypeEnum.IntegerColumnType) Then Exit Try

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function pUpdateProjectsTable() As Boolean
        Try
            'Add column r21-r40
            For i As Integer = 21 To 40
                ' Adds r21 through r40 in turn, twenty currency columns; if, say, r25 fails, r21
                ' to r24 remain and the method returns False.
                If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjects", "r" & i.ToString, PTPADO.ColumnTypeEnum.CurrencyColumnType) Then Exit Try
            Next

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function pUpdateContactsTable() As Boolean
        Try
            'Add BusinessType column to tblContacts
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblContacts", "BusinessType") Then Exit Try

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function pUpdateInvoicesTable() As Boolean
        Try
            'Add SentToAccounting column to tblInvoices
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblInvoices", "SentToAccounting", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Try

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' forceUpdate only matters when the stored version compares as newer than 2.75; it makes the
    ''' update run again instead of returning early.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean

        Try
            ' Cleared first because the stage checks below treat Nothing as no failure yet.
            _FailedMessage = Nothing
            'Raise Update Start Event
            RaiseEvent UpdateStart("Version 2.75: Preparing to update...")

            'Open connections
            _OLEDBConnection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            'Assign data adapters connections
            da_tblReports.SelectCommand.Connection = _OLEDBConnection
            ' Every adapter command must be bound to the new connection here, before
            ' pUpdateReports and pUpdateHelp fill and update through them.
            da_tblHelp.SelectCommand.Connection = _OLEDBConnection
            da_tblReports.DeleteCommand.Connection = _OLEDBConnection
            da_tblHelp.DeleteCommand.Connection = _OLEDBConnection
            da_tblReports.InsertCommand.Connection = _OLEDBConnection
            da_tblHelp.InsertCommand.Connection = _OLEDBConnection
            da_tblReports.UpdateCommand.Connection = _OLEDBConnection
            da_tblHelp.UpdateCommand.Connection = _OLEDBConnection

            'Test for Version
            RaiseEvent UpdateProgress("Checking existing database version...")
            _CurrentVersion = PTPADO.DatabaseVersion(_OLEDBConnection)
            ' Three outcomes: exactly 2.74, or any version neither older than 2.74 nor newer than
            ' 2.75, goes on to the update; an older one fails; a newer one returns True without
            ' changes unless forceUpdate is set.
            If Not _CurrentVersion.Equals(MINVERSION) Then
                If PTPADO.IsOlderVersion(_CurrentVersion, MINVERSION) Then
                    _FailedMessage = "The database version must be at 2.74 or higher."
                    'Raise Update Complete Event
                    RaiseEvent UpdateComplete("Version 2.75: Update failed!!!")
                    ' Finally still runs after this return and raises UpdateComplete with the
                    ' failed text a second time, since _FailedMessage is set.
                    Return False
                ElseIf PTPADO.IsNewerVersion(_CurrentVersion, "2.75") And Not forceUpdate Then
                    'Raise Update Complete Event
                    RaiseEvent UpdateComplete("Version 2.75: Update already applied.")
                    ' Finally also runs here; with _FailedMessage still Nothing it raises
                    ' UpdateComplete with the completed text and clears the connection field.
                    Return True
                End If
            End If

            'Raise Update Progress Event
            RaiseEvent UpdateProgress("Version 2.75: Preparing to update...")

            'FILE STRUCTURES
            If _FailedMessage Is Nothing AndAlso pUpdateTableStructures() = False Then _FailedMessage = "Unable to update table structures."
            ' Each stage is guarded by _FailedMessage, so after the first failure the remaining
            ' stages are skipped; for example, if the reports stage fails, help is not reloaded
            ' and the version stays unchanged.
            If _FailedMessage Is Nothing AndAlso pUpdateReports() = False Then _FailedMessage = "Unable to update reports."
            If _FailedMessage Is Nothing AndAlso pUpdateHelp() = False Then _FailedMessage = "Unable to update help."

            'Write Version
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = "2.75"


            'Raise Update Progress Event
            RaiseEvent UpdateProgress("Version 2.75: Finishing update...")

            'Close connections
            Try
                ' Closing is attempted however the earlier steps left the connection, and any
                ' error it raises is ignored.
                _OLEDBConnection.Close()
            Catch
            End Try

        Catch ex As Exception
            ' Any exception from a stage or from the version calls ends up here as a message, so
            ' Execute reports failure through its return value rather than by throwing.
            _FailedMessage = ex.Message
        Finally
            _OLEDBConnection = Nothing

            'Raise Update Complete Event
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 2.75: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 2.75: Update failed!!!")
            End If
        End Try

        ' True only when no stage and no exception set a message; the early returns in the version
        ' check bypass this line.
        Return _FailedMessage Is Nothing

    End Function

End Class
