''' <summary>
''' Upgrades a backend database to schema version 3.12. It adds a document type table, a documents
''' table and an OnHold crew schedule column, then fills the documents table from files on disk and
''' from existing associated-document records. Execute drives the sequence: it opens an OleDb
''' connection that every private step and the designer's data adapter commands share, checks the
''' stored version, and runs Update311 first when the database is older than 3.11. Structure changes
''' run before data changes, each only while no failure message is recorded, and the version is
''' stamped only after both succeed. Progress is reported through events, and the chained update's
''' events are relayed as progress.
''' </summary>
Public Class Update312
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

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

#End Region

    ''' <summary>
    ''' Held WithEvents so the Handles clause at the end of the class can relay the chained update's
    ''' status events.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update311

    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)
    Public Event UpdateComplete(ByVal StatusText As String)
    Public Event VisibleChange(ByVal Value As Boolean)

    Private _BackendDB As String
    Private _SystemDB As String
    Private _OLEDBConnection As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' A value other than Nothing means a step failed. Execute checks it before each later step and
    ''' derives its return value from it.
    ''' </summary>
    Private _FailedMessage As String
    ''' <summary>
    ''' Version the database must already be at for this update to apply directly; older databases
    ''' are first brought to it by Update311.
    ''' </summary>
    Private Const MINVERSION As String = "3.11"
    Private _CurrentVersion As String

    Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property

    Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
    End Property

    ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Function pUpdateTableStructures() As Boolean
        ' Returns False, the default, as soon as a step reports failure, so the OnHold column is
        ' added only after both document tables were created.
        RaiseEvent UpdateProgress("Version 3.12: Updating table structures...")

        If Me.pCreateDocumentsTable = False Then Exit Function
        If PTPADO.AddColumn(_OLEDBConnection, "tblCrewSchedule", "OnHold", PTPADO.ColumnTypeEnum.BooleanColumnType) = False Then Exit Function

        pUpdateTableStructures = True
    End Function

    ''' <summary>
    ''' The data phase has a single step, so this returns True just when pUpdateDocuments does.
    ''' </summary>
    Private Function pUpdateTableData() As Boolean
        RaiseEvent UpdateProgress("Version 3.12: Updating table data...")

        If Me.pUpdateDocuments = False Then Exit Function

        pUpdateTableData = True
    End Function


    ''' <summary>
    ''' Tables are created empty before their columns are added, because AddColumn targets an
    ''' existing table. The first False from PTPADO returns False. An exception is rethrown with a
    ''' "Method: Create" suffix, and Execute's handler then replaces the failure message with its
    ''' own text and stack trace.
    ''' </summary>
    Private Function pCreateDocumentsTable() As Boolean
        Try
            If PTPADO.AddTable(_OLEDBConnection, "tblDocTypes") = False Then Exit Function
            If PTPADO.AddTable(_OLEDBConnection, "tblDocuments") = False Then Exit Function

            If PTPADO.AddColumn(_OLEDBConnection, "tblDocTypes", "DocTypeID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocTypes", "Description", PTPADO.ColumnTypeEnum.TextColumnType, 50, True, False) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocTypes", "Executable", PTPADO.ColumnTypeEnum.TextColumnType, 255) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocTypes", "Extensions", PTPADO.ColumnTypeEnum.TextColumnType, 255) = False Then Exit Function

            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "DocID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "IsBRIROTECDoc", PTPADO.ColumnTypeEnum.BooleanColumnType) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "DocTypeID", PTPADO.ColumnTypeEnum.IntegerColumnType) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "ProjectID", PTPADO.ColumnTypeEnum.IntegerColumnType) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "InvoiceID", PTPADO.ColumnTypeEnum.IntegerColumnType) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "File", PTPADO.ColumnTypeEnum.TextColumnType, 255) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "Description", PTPADO.ColumnTypeEnum.TextColumnType, 255) = False Then Exit Function
            If PTPADO.AddColumn(_OLEDBConnection, "tblDocuments", "Notes", PTPADO.ColumnTypeEnum.MemoColumnType) = False Then Exit Function

        Catch ex As Exception
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & System.Environment.NewLine _
            & "Method: Create ", ex)
        End Try

        pCreateDocumentsTable = True
    End Function

    ''' <summary>
    ''' Rebuilds tblDocuments from three sources: .doc files in a Contracts folder beside the
    ''' backend database file, .doc files in an Invoices folder beside it, and the rows of
    ''' tblAssociatedDocuments. Rows are collected in ucDataset and written by one adapter Update,
    ''' which relies on Execute having pointed the adapter commands at _OLEDBConnection.
    ''' </summary>
    Private Function pUpdateDocuments() As Boolean
        Dim Command As New System.Data.OleDb.OleDbCommand("SQL", _OLEDBConnection)
        Dim r As Update312Dataset.tblAssociatedDocumentsRow
        Dim DocType As Integer
        Dim File As String
        Dim Files() As String
        Dim FolderPath As String
        Dim Ext As String
        Dim ProjectID As Integer
        Dim InvoiceID As Integer
        Dim Notes As String

        Dim openedConnection As Boolean
        'Execute the following methods
        'Create new Document Types.
        'Create new Document Table
        'Transfer all Documents.
        'Transfer all Associated Documents.
        FolderPath = IO.Path.Combine(IO.Path.GetDirectoryName(Me._BackendDB), "Contracts")
        ' This lookup sits outside the Try, so a missing Contracts folder raises straight to
        ' Execute's handler without this method's message wrapping.
        Files = IO.Directory.GetFiles(FolderPath, "*.doc")
        RaiseEvent UpdateProgress("Version 3.12: Updating Documents...")
        Try

            ' Records whether this method opened the connection, so the Finally block closes only
            ' a connection it opened itself.
            openedConnection = _OLEDBConnection.State = ConnectionState.Closed
            If openedConnection Then
                _OLEDBConnection.Open()
            End If
            ' Each type ID is inserted only when absent, so rerunning the update does not
            ' duplicate the twelve fixed types 0 to 11. The IDs are given explicitly because the
            ' mapping of associated documents below refers to them by number.
            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=0)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (0, 'Unknown File Type', '*.*')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=1)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (1, 'BRIROTEC Word Documents', '*.ptt;*.doc')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If


            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=2)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (2, 'BRIROTEC Word Invoices', '*.doc')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=3)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (3, 'Word Documents', '*.doc')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=4)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (4, 'Excel Documents', '*.xls')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=5)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (5, 'PDF Documents', '*.pdf')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=6)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (6, 'Web Documents', '*.htm;*.url')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=7)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (7, 'Image Files', '*.jpg;*.bmp;*.gif;*.png;*.tif')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=8)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (8, 'Email Messages', '*.msg')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=9)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (9, 'CAD Drawings', '*.dwg;*.dxf;*.flx')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=10)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (10, 'Video Files', '*.avi;*.mpg;*.mov')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            Command = New System.Data.OleDb.OleDbCommand("SELECT COUNT([DocTypeID]) FROM tblDocTypes WHERE ([DocTypeID]=11)", _OLEDBConnection)

            If CInt(Command.ExecuteScalar) = 0 Then
                Command = New System.Data.OleDb.OleDbCommand("INSERT INTO tblDocTypes ([DocTypeID], [Description], [Extensions]) VALUES (11, 'Audio Files', '*.mp3;*.wav;*.wma;*.mid')", _OLEDBConnection)
                Command.ExecuteNonQuery()
            End If

            ' Existing document rows are cleared so the table is rebuilt from scratch on every run
            ' instead of gaining duplicates.
            Command = New System.Data.OleDb.OleDbCommand("DELETE * FROM tblDocuments", _OLEDBConnection)
            Command.ExecuteNonQuery()

            For Each File In Files
                ' Here Ext holds the file name without its extension. The loop runs one past the
                ' last index, so a name made only of digits still ends at i = Ext.Length.
                Ext = IO.Path.GetFileNameWithoutExtension(File)
                For i As Integer = 0 To Ext.Length
                    If i = Ext.Length OrElse Char.IsNumber(Ext(i)) = False Then
                        Try
                            ' Takes the leading digits as the project ID. For 1234abc.doc, i stops
                            ' at 4 and ProjectID is 1234. A name with no leading digits gives an
                            ' empty substring, CInt throws and ProjectID becomes 0.
                            ProjectID = CInt(Ext.Substring(0, i))
                        Catch exnull As Exception
                            ProjectID = 0
                        End Try
                        Exit For
                    End If
                Next
                ' Only files with a non-zero project ID are recorded. They are flagged as BRIROTEC
                ' documents of type 1 with no invoice.
                If ProjectID <> 0 Then ucDataset.tblDocuments.AddtblDocumentsRow(True, 1, ProjectID, 0, IO.Path.GetFileName(File), String.Empty, String.Empty)
            Next

            FolderPath = IO.Path.Combine(IO.Path.GetDirectoryName(Me._BackendDB), "Invoices")
            Files = IO.Directory.GetFiles(FolderPath, "*.doc")
            For Each File In Files
                Ext = IO.Path.GetFileNameWithoutExtension(File)
                Try
                    ' Invoice names are split at the first dash, or else at the first space. For
                    ' 1234-5.doc this gives project 1234 and invoice 5. A separator at position 0
                    ' does not count, and any non-numeric part makes CInt throw, so both IDs fall
                    ' back to 0 and the file is skipped.
                    If Ext.IndexOf("-") > 0 Then
                        ProjectID = CInt(Ext.Substring(0, Ext.IndexOf("-")))
                        InvoiceID = CInt(Ext.Substring(Ext.IndexOf("-") + 1))
                    ElseIf Ext.IndexOf(" ") > 0 Then
                        ProjectID = CInt(Ext.Substring(0, Ext.IndexOf(" ")))
                        InvoiceID = CInt(Ext.Substring(Ext.IndexOf(" ") + 1))
                    Else
                        ProjectID = 0
                        InvoiceID = 0
                    End If
                Catch exnull As Exception
                    ProjectID = 0
                    InvoiceID = 0
                End Try
                ' Invoice files are recorded as BRIROTEC documents of type 2 and need both IDs
                ' non-zero.
                If ProjectID <> 0 And InvoiceID <> 0 Then ucDataset.tblDocuments.AddtblDocumentsRow(True, 2, ProjectID, InvoiceID, IO.Path.GetFileName(File), String.Empty, String.Empty)

            Next

            ' The old associated-document rows are loaded into the dataset so each can be copied
            ' across with a new type ID.
            Me.da_tblAssociatedDocuments.Fill(Me.ucDataset.tblAssociatedDocuments)

            For Each r In ucDataset.tblAssociatedDocuments
                If r.IsTypeOfDocumentNull() = False Then
                    ' Old TypeOfDocument codes 1, 3 and 7 map to the new types 3, 4 and 7. Any
                    ' other code, or a null one, leaves 0 so that the file extension decides
                    ' below.
                    Select Case r.TypeOfDocument
                        Case 1
                            DocType = 3
                        Case 3
                            DocType = 4
                        Case 7
                            DocType = 7
                        Case Else
                            DocType = 0
                    End Select
                Else
                    DocType = 0
                End If
                ' This fallback is case-insensitive through ToLower. A row with a null type for
                ' plan.DWG gets extension .dwg and type 9. Unlisted extensions stay at 0, the
                ' Unknown File Type row.
                If DocType = 0 And r.IsDocumentNull = False Then
                    Ext = IO.Path.GetExtension(r.Document).ToLower
                    If Ext = ".doc" Then
                        DocType = 3
                    ElseIf Ext = ".xls" Then
                        DocType = 4
                    ElseIf Ext = ".pdf" Then
                        DocType = 5
                    ElseIf Ext = ".htm" OrElse Ext = ".url" Then
                        DocType = 6
                    ElseIf Ext = ".jpg" OrElse Ext = ".bmp" OrElse Ext = ".gif" OrElse Ext = ".png" OrElse Ext = ".tif" Then
                        DocType = 7
                    ElseIf Ext = ".msg" Then
                        DocType = 8
                    ElseIf Ext = ".dwg" OrElse Ext = ".dxf" OrElse Ext = ".flx" Then
                        DocType = 9
                    ElseIf Ext = ".avi" OrElse Ext = ".mpg" OrElse Ext = ".mov" Then
                        DocType = 10
                    ElseIf Ext = ".mp3" OrElse Ext = ".wav" OrElse Ext = ".wma" OrElse Ext = ".mid" Then
                        DocType = 11
                    Else
                        DocType = 0
                    End If
                End If
                ' Associated documents without a project or a file name are dropped. The rest are
                ' marked as non-BRIROTEC documents with no invoice.
                If r.IsProjectIDNull() = False And r.IsDocumentNull = False Then
                    ' Notes is checked for null first, since reading a null column through a typed
                    ' dataset row throws.
                    If r.IsNotesNull Then
                        Notes = String.Empty
                    Else
                        Notes = r.Notes
                    End If
                    ucDataset.tblDocuments.AddtblDocumentsRow(False, DocType, r.ProjectID, 0, r.Document, String.Empty, Notes)
                End If
            Next

            ' Document rows reach the database only here, through the adapter's insert command.
            ' The type inserts and the DELETE above have already run by this point.
            Me.da_tblDocuments.Update(ucDataset.tblDocuments)

        Catch exOL As System.Data.OleDb.OleDbException
            ' An OleDbException with this error code is recorded as the failure message, and the
            ' method returns False.
            Select Case exOL.ErrorCode
                ' Returning False here makes Execute put "Unable to update table data." above this
                ' message. Any other code is rethrown and ends in Execute's handler.
                Case -2147467259
                    _FailedMessage = exOL.Message & System.Environment.NewLine & "Method: Update"
                    Exit Function
                Case Else
                    _FailedMessage = "Method: Update"
                    Throw New Exception(exOL.Message & System.Environment.NewLine _
                        & "Method: Update", exOL)
            End Select
        Catch ex As Exception
            _FailedMessage = "Method: Update"
            Throw New Exception(ex.Message & System.Environment.NewLine _
                & "Method: Update", ex)
        Finally
            ' Close errors are swallowed so they cannot hide an exception that is already leaving
            ' the Try.
            Try
                If openedConnection Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try

        ' Reached after a normal run; the recoverable OleDb error exits earlier with False.
        pUpdateDocuments = True

    End Function

    'Executes the update to the system.
    Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        ' forceUpdate skips the version check entirely and applies this update's steps whatever
        ' version is stored. The result is True when no failure message was recorded, which
        ' includes the already-applied case.
        Dim CurrentVer As String

        Try
            RaiseEvent UpdateStart("Version 3.12: Preparing to update...")

            _OLEDBConnection = New System.Data.OleDb.OleDbConnection(App.ConnectionString(Me._SystemDB, Me._BackendDB))
            ' The designer's adapter commands are pointed at this connection so that the Fill and
            ' Update calls in pUpdateDocuments use the same database.
            cmdSelect_tblDocuments.Connection = _OLEDBConnection
            cmdDelete_tblDocuments.Connection = _OLEDBConnection
            cmdUpdate_tblDocuments.Connection = _OLEDBConnection
            cmdInsert_tblDocuments.Connection = _OLEDBConnection
            cmdSelect_tblAssociatedDocuments.Connection = _OLEDBConnection

            RaiseEvent UpdateProgress("Checking existing database version...")
            'Check versions
            CurrentVer = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = CurrentVer
            ' Only a database that is not already at 3.11 is examined further. Older ones run
            ' Update311 first on the same files, and ones newer than 3.12 return at once; any
            ' other version falls through to the steps below.
            If forceUpdate = False AndAlso CurrentVer.Equals(Update312.MINVERSION) = False Then
                If PTPADO.IsOlderVersion(CurrentVer, Update312.MINVERSION) Then
                    'Update previous version.
                    _UpdatePrevious = New Update311

                    _UpdatePrevious.BackendDB = _BackendDB
                    _UpdatePrevious.SystemDB = _SystemDB

                    ' A failed chained update hands over its failure message and stops before any
                    ' 3.12 change is made.
                    If _UpdatePrevious.Execute(False) = False Then
                        _FailedMessage = _UpdatePrevious.FailedMessage
                        RaiseEvent UpdateComplete("Version 3.12: Update failed!!!")
                        Execute = False
                        Exit Function
                    End If

                ElseIf PTPADO.IsNewerVersion(CurrentVer, "3.12") Then
                    RaiseEvent UpdateComplete("Version 3.12: Update already applied.")
                    Execute = True
                    Exit Function
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.12: Preparing to update...")

            'Execute update events.
            If _FailedMessage Is Nothing AndAlso Me.pUpdateTableStructures() = False Then _FailedMessage = "Unable to update table structures."
            If _FailedMessage Is Nothing AndAlso Me.pUpdateTableData() = False Then _FailedMessage = "Unable to update table data." & System.Environment.NewLine & _FailedMessage

            ' The version is stamped only after both phases succeed, so a failed run keeps the old
            ' version stamp.
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = "3.12"

            RaiseEvent UpdateProgress("Version 3.12: Finishing update...")
            Try
                _OLEDBConnection.Close()
            Catch
            End Try

        Catch ex As Exception
            ' Any exception, including the wrapped ones from the private steps, replaces the
            ' failure message with its text and stack trace, so Execute returns False instead of
            ' throwing.
            _FailedMessage = ex.Message & System.Environment.NewLine & "Stack: " & ex.StackTrace
        Finally
            RaiseEvent VisibleChange(True)
            ' The connection is disposed and cleared whether or not the update succeeded.
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then
                    _OLEDBConnection.Close()
                End If
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.12: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.12 Update failed!!!")
            End If
        End Try

        Execute = _FailedMessage Is Nothing

    End Function

    ''' <summary>
    ''' Start and completion messages of the chained update are relayed as progress, so they are not
    ''' reported as this update's own start or completion.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart, _UpdatePrevious.UpdateComplete
        RaiseEvent UpdateProgress(StatusText)
    End Sub


End Class
