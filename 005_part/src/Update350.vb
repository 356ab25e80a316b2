''' <summary>
''' Brings a Jet backend database to schema version 3.50 and reports progress through events. A
''' caller sets BackendDB and SystemDB, then calls Execute. Execute reads the stored version, runs
''' Update325 first when the database is older, then adds the SecurityGroup column to tblEmployees
''' and builds tblSecurityTemplates, and finally stamps the version. Progress from the nested
''' updater is re-raised as this component's UpdateProgress. _FailedMessage carries the failure
''' state across the steps: Nothing means success, and each step runs only while it is still
''' Nothing.
''' </summary>
Public Class Update350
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
    ''' <summary>
    ''' Created in each Execute call from SystemDB and BackendDB and shared by every schema helper.
    ''' Execute's Finally block disposes it and sets it to Nothing.
    ''' </summary>
    Private _OLEDBConnection As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Nothing means no failure so far. Execute checks it before each step and returns True only if
    ''' it is still Nothing at the end.
    ''' </summary>
    Private _FailedMessage As String
    ''' <summary>
    ''' Declared WithEvents so that _UpdatePrevious_UpdateEvents receives the 3.25 updater's events
    ''' once Execute assigns an instance.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update325
    ''' <summary>
    ''' The version this step produces. Execute compares it with the stored version to pick its path
    ''' and writes it back after a successful run.
    ''' </summary>
    Private Const MINVERSION As String = "3.50"
    Private _CurrentVersion As String

#End Region


#Region "Events..."
    ''' <summary>
    ''' Raised only with True, from Execute's Finally block, on every exit path.
    ''' </summary>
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
    ''' Runs the schema steps in order and stops at the first one that returns False. Exceptions
    ''' from the steps are not caught here and reach Execute.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean

        RaiseEvent UpdateProgress("Version 3.50: Updating table structures...")
        If pUpdateEmployeesTable() = False Then
            Return False
        End If
        If pCreateSecurityTemplateTable() = False Then
            Return False
        End If
        Return True

    End Function ' Update Table Structures

    ''' <summary>
    ''' Has no data changes for this version; it only reports progress and succeeds.
    ''' </summary>
    Private Function pUpdateTableData() As Boolean

        RaiseEvent UpdateProgress("Version 3.50: Updating table data...")

        Return True

    End Function

    ''' <summary>
    ''' Adds the integer column SecurityGroup to tblEmployees. When AddColumn returns False, Exit
    ''' Function returns the Boolean default, False.
    ''' </summary>
    Private Function pUpdateEmployeesTable() As Boolean

        Try

            If PTPADO.AddColumn(_OLEDBConnection, "tblEmployees", "SecurityGroup", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, False, False) = False Then
                Exit Function
            End If


        Catch ex As System.Data.OleDb.OleDbException

            ' The one OLE DB error code matched here is swallowed, so the method still reaches
            ' Return True. Any other code is rethrown with the method context appended.
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Column Exists
                Case Else
                    ' Unexepected error.
                    Throw New Exception(ex.Message & System.Environment.NewLine & "Method: Create Walkthrough Table", ex)
            End Select

        Catch ex As Exception
            ' Exceptions that are not OLE DB exceptions are wrapped with the same context and
            ' rethrown, so Execute's outer handler records them.
            Throw New Exception(ex.Message & System.Environment.NewLine & "Method: Create Walkthrough Table", ex)

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Creates tblSecurityTemplates with an auto-number key, TemplateID, then Title and Description
    ''' as text of length 50, then a run of Boolean permission columns. Any AddColumn that returns
    ''' False ends the method with the default False, leaving the table with only the columns added
    ''' so far.
    ''' </summary>
    Private Function pCreateSecurityTemplateTable() As Boolean

        Try

            If PTPADO.AddTable(_OLEDBConnection, "tblSecurityTemplates") = False Then
                Exit Function
            End If

            ' The two True flags are passed only for this key column; every other column here
            ' passes False for both.
            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "TemplateID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) = False Then
                Exit Function
            End If


            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Title", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Description", PTPADO.ColumnTypeEnum.TextColumnType, 50, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Project Manager?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Party Chief?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Admin?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Employee?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Billing?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "CreditCard?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Financial?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "TimeCardVerify?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Utilities?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "CompanyInformation?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "EditDocuments?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "EditInvoices?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "EditFieldFile?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "EditCrewInfoText?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "ProjectFinancial?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Misc1?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Misc2?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Misc3?", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "41", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "42", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "43", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "44", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "Projects", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "EditTemplates", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

            If PTPADO.AddColumn(_OLEDBConnection, "tblSecurityTemplates", "EditLists", PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) = False Then
                Exit Function
            End If

        Catch ex As Exception
            ' Set before rethrowing, but Execute's outer handler replaces it with the exception
            ' text and stack trace.
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & System.Environment.NewLine & "Method: Create ", ex)

        End Try

        Return True

    End Function
#End Region

#Region "Public methods..."

    ''' <summary>
    ''' Runs the whole 3.50 update. Passing forceUpdate as True skips the version check and applies
    ''' this version's steps whatever the stored version is. Exceptions are not thrown to the
    ''' caller; they are recorded in _FailedMessage, and the result is True only when that field is
    ''' still Nothing.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean

        Try

            RaiseEvent UpdateStart("Version 3.50: Preparing to update...")

            _OLEDBConnection = New System.Data.OleDb.OleDbConnection(ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")
            ' The stored version decides between three paths: running the earlier update first,
            ' stopping, or applying this version's steps.
            Dim v As String = PTPADO.DatabaseVersion(_OLEDBConnection)

            _CurrentVersion = v

            If forceUpdate = False Then
                ' An exact string match with MINVERSION skips both comparisons and goes straight
                ' to this version's steps.
                If Not v.Equals(MINVERSION) Then
                    If PTPADO.IsOlderVersion(v, MINVERSION) Then
                        ' An older database first gets the 3.25 update using the same file paths.
                        ' Its events arrive through _UpdatePrevious_UpdateEvents, and on success
                        ' control falls through to the 3.50 steps.
                        _UpdatePrevious = New Update325
                        _UpdatePrevious.BackendDB = _BackendDB
                        _UpdatePrevious.SystemDB = _SystemDB
                        If _UpdatePrevious.Execute(False) Then
                            ' Fall through
                        Else
                            ' Copies the nested failure text. The Finally block still runs after
                            ' this Return, so UpdateComplete is raised again from there.
                            _FailedMessage = _UpdatePrevious.FailedMessage
                            RaiseEvent UpdateComplete("Version 3.25: Update failed!!!")
                            Return False
                        End If
                    Else
                        If PTPADO.IsNewerVersion(v, MINVERSION) Then
                            ' A database newer than 3.50 is left untouched and counts as success.
                            ' The Finally block still disposes the connection and raises its own
                            ' completion event.
                            RaiseEvent UpdateComplete("Version 3.50: Update already applied.")
                            Return True
                        Else
                            ' Databases are the same version, just need to apply the update.
                        End If
                    End If
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.50: Preparing to update...")

            ' Each step runs only while no failure is recorded, so a failed structure update also
            ' skips the data update and the version stamp.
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
                ' Stamping the version only after every step has succeeded leaves a failed
                ' database at its old version, so the next Execute takes the same path again.
                PTPADO.DatabaseVersion(_OLEDBConnection) = MINVERSION
            End If

            RaiseEvent UpdateProgress("Version 3.50: Finishing update...")

            ' Errors from closing are ignored so that they cannot turn a finished update into a
            ' failure.
            Try
                _OLEDBConnection.Close()
            Catch
            End Try

        Catch ex As Exception
            ' Any exception from the version read, the nested update or the steps ends up here.
            ' The message plus the stack trace becomes the failure text, replacing any earlier
            ' value.
            _FailedMessage = ex.Message & System.Environment.NewLine & "Stack: " & ex.StackTrace

        Finally
            ' Runs on every exit, including the early Returns above, so listeners always get
            ' VisibleChange and a final UpdateComplete.
            RaiseEvent VisibleChange(True)

            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then
                    _OLEDBConnection.Close()
                End If
                ' Disposing and clearing the field means each Execute call needs a new connection,
                ' which Execute creates at its start.
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If

            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.50: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.50 Update failed!!!")
            End If

        End Try

        Return (_FailedMessage Is Nothing)

    End Function

#End Region

    ''' <summary>
    ''' Re-raises the start, progress and completion text of the 3.25 updater as this component's
    ''' UpdateProgress. This way the caller's UpdateStart and UpdateComplete handlers fire only from
    ''' this component's own code.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart, _UpdatePrevious.UpdateComplete
        RaiseEvent UpdateProgress(StatusText)
    End Sub
End Class
