''' <summary>
''' Runs one database upgrade step over an OleDb connection and reports its progress to the caller
''' through events. A caller sets BackendDB and SystemDB, listens to the events, then calls Execute.
''' Execute creates the connection that the designer-built commands share, reads the stored version,
''' runs the structure step and then the data step, and stamps the new version only while no failure
''' is recorded. _FailedMessage is the shared state: each step checks it, and it decides Execute's
''' return value and the UpdateComplete text. Afterwards FailedMessage exposes it. The designer
''' section also prepares adapters for tblDocuments and tblAssociatedDocuments and an
''' Update312Dataset instance.
''' </summary>
Public Class Update27x
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent runs first, then adds the
    ''' instance to the container, which disposes it along with the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Has select, insert, update and delete commands, and maps the default source table "Table" to
    ''' tblDocuments. A Fill or Update through it therefore works on that table of the dataset.
    ''' </summary>
    Friend WithEvents da_tblDocuments As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents ucDataset As Update312Dataset
    Friend WithEvents cmdSelect_tblDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdInsert_tblDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdSelect_tblAssociatedDocuments As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdUpdate_tblDocuments As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' OleDb binds parameters by position, not name, so the update and delete parameter lists must
    ''' follow the order of the ? marks. Original_Description and Original_InvoiceID appear twice
    ''' because each fills both the equality test and the IS NULL test, which lets a null original
    ''' value still match its row.
    ''' </summary>
    Friend WithEvents cmdDelete_tblDocuments As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Only a select command is set, so this adapter can read rows ordered by ID but has no command
    ''' to write changes back.
    ''' </summary>
    Friend WithEvents da_tblAssociatedDocuments As System.Data.OleDb.OleDbDataAdapter

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.da_tblDocuments = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdDelete_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.cmdInsert_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.cmdSelect_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.cmdUpdate_tblDocuments = New System.Data.OleDb.OleDbCommand
        Me.ucDataset = New Update312Dataset
        Me.da_tblAssociatedDocuments = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdSelect_tblAssociatedDocuments = New System.Data.OleDb.OleDbCommand
        CType(Me.ucDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'da_tblDocuments
        '
        Me.da_tblDocuments.DeleteCommand = Me.cmdDelete_tblDocuments
        Me.da_tblDocuments.InsertCommand = Me.cmdInsert_tblDocuments
        Me.da_tblDocuments.SelectCommand = Me.cmdSelect_tblDocuments
        Me.da_tblDocuments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblDocuments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("DocID", "DocID"), New System.Data.Common.DataColumnMapping("DocTypeID", "DocTypeID"), New System.Data.Common.DataColumnMapping("File", "File"), New System.Data.Common.DataColumnMapping("IsBRIROTECDoc", "IsBRIROTECDoc"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID")})})
        Me.da_tblDocuments.UpdateCommand = Me.cmdUpdate_tblDocuments
        '
        'cmdDelete_tblDocuments
        '
        Me.cmdDelete_tblDocuments.CommandText = "DELETE FROM tblDocuments WHERE (DocID = ?) AND (Description = ? OR ? IS NULL AND " & _
            "Description IS NULL) AND (DocTypeID = ?) AND (File = ?) AND (InvoiceID = ? OR ?" & _
            " IS NULL AND InvoiceID IS NULL) AND (IsBRIROTECDoc = ?) AND (ProjectID = ?)"
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBRIROTECDoc", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing))
        '
        'cmdInsert_tblDocuments
        '
        Me.cmdInsert_tblDocuments.CommandText = "INSERT INTO tblDocuments(Description, DocTypeID, File, IsBRIROTECDoc, Notes, ProjectID," & _
            " InvoiceID) VALUES (?, ?, ?, ?, ?, ?, ?)"
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "DocTypeID"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("File", System.Data.OleDb.OleDbType.VarWChar, 255, "File"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, "IsBRIROTECDoc"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, "ProjectID"))
        Me.cmdInsert_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, "InvoiceID"))
        '
        'cmdSelect_tblDocuments
        '
        Me.cmdSelect_tblDocuments.CommandText = "SELECT Description, DocID, DocTypeID, File, IsBRIROTECDoc, Notes, ProjectID, InvoiceID " & _
            "FROM tblDocuments"
        '
        'cmdUpdate_tblDocuments
        '
        Me.cmdUpdate_tblDocuments.CommandText = "UPDATE tblDocuments SET Description = ?, DocTypeID = ?, File = ?, IsBRIROTECDoc = ?, No" & _
            "tes = ?, ProjectID = ?, InvoiceID = ? WHERE (DocID = ?) AND (Description = ? OR ?" & _
            " IS NULL AND Description IS NULL) AND (DocTypeID = ?) AND (File = ?) AND (Invoice" & _
            "ID = ? OR ? IS NULL AND InvoiceID IS NULL) AND (IsBRIROTECDoc = ?) AND (ProjectID = ?" & _
            ")"
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 50, "Description"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, "DocTypeID"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("File", System.Data.OleDb.OleDbType.VarWChar, 255, "File"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, "IsBRIROTECDoc"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, "ProjectID"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, "InvoiceID"))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_DocTypeID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocTypeID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_File", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "File", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_InvoiceID1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_IsBRIROTECDoc", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsBRIROTECDoc", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblDocuments.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProjectID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProjectID", System.Data.DataRowVersion.Original, Nothing))
        '
        'ucDataset
        '
        Me.ucDataset.DataSetName = "Update312Dataset"
        Me.ucDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'da_tblAssociatedDocuments
        '
        Me.da_tblAssociatedDocuments.SelectCommand = Me.cmdSelect_tblAssociatedDocuments
        Me.da_tblAssociatedDocuments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblAssociatedDocuments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Document", "Document"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Notes", "Notes"), New System.Data.Common.DataColumnMapping("ProjectID", "ProjectID"), New System.Data.Common.DataColumnMapping("TypeOfDocument", "TypeOfDocument")})})
        '
        'cmdSelect_tblAssociatedDocuments
        '
        Me.cmdSelect_tblAssociatedDocuments.CommandText = "SELECT Document, ID, Notes, ProjectID, TypeOfDocument FROM tblAssociatedDocuments" & _
            " ORDER BY ID"
        CType(Me.ucDataset, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region " Member Variables "


#End Region

#Region " Constructor "

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Execute raises these in this order: UpdateStart, then UpdateProgress several times, then
    ''' VisibleChange(True), and finally UpdateComplete.
    ''' </summary>
    Public Event UpdateStart(ByVal StatusText As String)
    Public Event VisibleChange(ByVal Value As Boolean)
    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateComplete(ByVal StatusText As String)

#End Region

#Region " Delegate Implementation "

#End Region

#Region " Shared Members "

#End Region

#Region " Class Members "

    ''' <summary>
    ''' Together with _SystemDB, passed to App.ConnectionString when Execute builds the connection.
    ''' </summary>
    Private _BackendDB As String
    Private _SystemDB As String
    ''' <summary>
    ''' Lives only for one Execute call, and the Finally block sets it back to Nothing.
    ''' </summary>
    Private _OLEDBConnection As System.Data.OleDb.OleDbConnection
    Private _FailedMessage As String
    ''' <summary>
    ''' Holds the version read at the start of Execute, before the new version is stamped.
    ''' </summary>
    Private _CurrentVersion As String
#End Region

#Region " Class Properties "

    Public Property BackendDB() As String
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
        Get
            Return _BackendDB
        End Get
    End Property

    Public Property SystemDB() As String
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
        Get
            Return _SystemDB
        End Get
    End Property

    ''' <summary>
    ''' Nothing means no failure has been recorded.
    ''' </summary>
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

#End Region

#Region " Class Methods "

    '--- Update table structures ------------------------------------------
    Private Function pUpdateTableStructures() As Boolean

        ' Returns True after reporting progress, so in Execute this step never records a failure.
        RaiseEvent UpdateProgress("Version 7.7x: Updating table structures...")
        '' No changes this version.
        Return True

    End Function

    '--- Update table data -----------------------------------------------
    Private Function pUpdateTableData() As Boolean

        ' Returns True after reporting progress, so the data-step failure message is never set
        ' from here.
        RaiseEvent UpdateProgress("Version 7.7x: Updating table data...")
        '' No changes this version.

        Return True

    End Function


    ''' <summary>
    ''' Adds Boolean columns to three tables, then changes Table2's column [22] to a 255-character
    ''' text column. It returns True only when every call succeeds in turn, and wraps any exception
    ''' with the method name.
    ''' </summary>
    Private Function pUpdateTables() As Boolean
        Try

            ' Exit Function returns False at the first column that fails, and the remaining
            ' columns are not added.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCommunications", "RecordDeleted", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function

            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCrewSchedule", "AckBillingDelinquent", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function

            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCrewSchedule", "AckOverbudget", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function

            If Not PTPADO.AddColumn(_OLEDBConnection, "Table3", "SenderDeletedMsg", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function
            If Not PTPADO.AddColumn(_OLEDBConnection, "Table3", "RecipientDeletedMsg", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function
            If Not PTPADO.AddColumn(_OLEDBConnection, "Table3", "Important", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function
            If Not PTPADO.AddColumn(_OLEDBConnection, "Table3", "NoNotifyMsg", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Function



            ' The brackets let a column whose name is a number be used as an identifier in the SQL
            ' that AlterColumn builds.
            If Not PTPADO.AlterColumn(_OLEDBConnection, "Table2", "[22]", PTPADO.ColumnTypeEnum.TextColumnType, 255) Then Exit Function
        Catch ex As Exception
            _FailedMessage = "Method: Update"

            ' _FailedMessage is set before the rethrow, and the original exception is kept as the
            ' inner exception.
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Update ", ex)

        End Try

        Return True
    End Function

    ''' <summary>
    ''' On success this returns True. Any failure is stored in FailedMessage and this returns False,
    ''' so callers should read FailedMessage instead of catching exceptions.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean

        Try
            RaiseEvent UpdateStart("Version 2.7x: Preparing to update...")

            ' BackendDB and SystemDB must be set before calling Execute, because both feed the
            ' connection string.
            _OLEDBConnection = New System.Data.OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            ' All five commands share the one connection, so they have to be pointed at it before
            ' either adapter is used.
            cmdSelect_tblDocuments.Connection = _OLEDBConnection
            cmdDelete_tblDocuments.Connection = _OLEDBConnection
            cmdUpdate_tblDocuments.Connection = _OLEDBConnection
            cmdInsert_tblDocuments.Connection = _OLEDBConnection
            cmdSelect_tblAssociatedDocuments.Connection = _OLEDBConnection

            RaiseEvent UpdateProgress("Checking existing database version...")
            ' This is the first call that uses the connection.
            Dim DbVersion As String = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = DbVersion

            RaiseEvent UpdateProgress("Version 2.7x: Preparing to update...")

            ' Each step runs only while _FailedMessage is Nothing. Execute never clears it, so
            ' after a failure the same instance skips every step and returns False.
            If _FailedMessage Is Nothing Then
                If Not pUpdateTableStructures() Then _
                  _FailedMessage = "Unable to update table structures."
            End If
            If _FailedMessage Is Nothing Then
                If Not pUpdateTableData() Then _
                  _FailedMessage = "Unable to update table data." & _
                  Environment.NewLine & _FailedMessage
            End If

            If _FailedMessage Is Nothing Then
                ' The version is stamped only after both steps succeed, so a failed run leaves the
                ' old version in place.
                PTPADO.DatabaseVersion(_OLEDBConnection) = "2.74"
            End If

            RaiseEvent UpdateProgress("Version 2.7x: Finishing update...")
            ' A failure while closing is ignored so it cannot turn a finished update into a
            ' failure. The Finally block still closes and disposes the connection.
            Try
                ' Closing here, while still inside the outer Try, lets the Finally block see a
                ' closed connection and only dispose it.
                _OLEDBConnection.Close()
            Catch
            End Try

        Catch ex As Exception
            ' Any exception is turned into FailedMessage, and Execute returns False instead of
            ' throwing.
            _FailedMessage = ex.Message & Environment.NewLine & _
                "Stack: " & ex.StackTrace
        Finally
            ' This is raised on success and on failure, before UpdateComplete.
            RaiseEvent VisibleChange(True)
            ' The connection can still be Nothing here. For example, if App.ConnectionString
            ' throws on the first call, the field is never assigned.
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Open Then _OLEDBConnection.Close()
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If
            ' UpdateComplete is raised in both cases, so callers learn the outcome from the return
            ' value or FailedMessage.
            If IsNothing(_FailedMessage) Then
                ' The status text is chosen only by whether _FailedMessage is Nothing, not by
                ' which step failed.
                RaiseEvent UpdateComplete("Version 2.7x: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 2.7x Update failed!!!")
            End If
        End Try

        ' True exactly when no step and no exception recorded a message during this or any earlier
        ' call on this instance.
        Return _FailedMessage Is Nothing
    End Function


#End Region

End Class
