''' <summary>
''' Upgrades a backend database to version 3.15: Execute opens an OleDb connection from SystemDB and
''' BackendDB, reads the stored version, and when it is older than 3.14 first runs Update314,
''' relaying that updater's events as UpdateProgress. It then runs the structure step, which
''' rewrites SQL statements in a DatabaseFields.xml file beside the backend, and the data step,
''' which adds tblProjectToGeoPoint and new tblMonuments columns. Each step runs only while
''' _FailedMessage is Nothing, and the version is stamped 3.15 only if no step set a message. The
''' connection is released in every outcome, and the result is True exactly when _FailedMessage
''' stays Nothing.
''' </summary>
Public Class Update315

    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Declared WithEvents so that _UpdatePrevious_UpdateEvents receives the chained updater's
    ''' status events.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update314
    Public Event UpdateStart(StatusText As String)
    Public Event UpdateProgress(StatusText As String)
    Public Event UpdateComplete(StatusText As String)
    Public Event VisibleChange(Value As Boolean)

    Public Sub New(Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    End Sub

    Public Property BackendDB() As String

    Public Property SystemDB() As String

    Private _OLEDBConnection As OleDb.OleDbConnection

    ''' <summary>
    ''' Holds the first failure text. Execute gates every step on it being Nothing, and nothing here
    ''' clears it, so a failure carries over to a later Execute on the same instance.
    ''' </summary>
    Private _FailedMessage As String
    Public ReadOnly Property FailedMessage As String
        Get
            Return _FailedMessage
        End Get
    End Property

    ''' <summary>
    ''' The version the chained Update314 produces, which is the expected starting point for this
    ''' update.
    ''' </summary>
    Private Const MINVERSION As String = "3.14"

    Private _CurrentVersion As String

#Region "  Version 3.15  "

    Private Function pUpdateTableStructures() As Boolean

        RaiseEvent UpdateProgress("Version 3.15: Updating table structures...")

        ' The steps run in order, and the first one that returns False stops this step.
        If Not pUpdateMidaRixSections() Then Return False

        Return True

    End Function

    Private Function pUpdateTableData() As Boolean

        RaiseEvent UpdateProgress("Version 3.15: Updating table data...")

        ' If the table creation returns False, the Monuments columns are not attempted.
        If Not pCreateTableProjectToGeoPoint() Then Return False
        If Not pUpdateTableMonuments() Then Return False
        Return True

    End Function

    Private Function pCreateTableProjectToGeoPoint() As Boolean

        Try

            If Not PTPADO.AddTable(_OLEDBConnection, "tblProjectToGeoPoint") Then GoTo Cleanup
            ' A False result jumps to Cleanup, where Return Nothing converts to False for a
            ' Boolean function. Callers therefore see a plain False, with _FailedMessage left
            ' unset.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjectToGeoPoint", "GeoPointID", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjectToGeoPoint", "ProjectID", PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then GoTo Cleanup

        Catch ex As Exception
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Crew Schedules Table", ex)
        End Try
        Return True

Cleanup:
        Return Nothing

    End Function

    Private Function pUpdateTableMonuments() As Boolean

        Try

            ' Four columns are added one by one, and the first failure skips the rest.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "GPSControl", PTPADO.ColumnTypeEnum.BooleanColumnType) Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "ProjectGeoPoint", PTPADO.ColumnTypeEnum.BooleanColumnType) Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "DateTimeAdded", PTPADO.ColumnTypeEnum.DateColumnType) Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblMonuments", "DateTimeManuallyAdded", PTPADO.ColumnTypeEnum.DateColumnType) Then GoTo Cleanup

        Catch ex As Exception
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Crew Schedules Table", ex)
        End Try
        Return True

Cleanup:
        Return Nothing

    End Function

    ''' <summary>
    ''' Builds tblCrewScheduleEmployees with an autonumber key and two integer link columns, using
    ''' the same GoTo Cleanup pattern that yields False.
    ''' </summary>
    Private Function pCreateTableCrewScheduleEmployees() As Boolean

        Try

            If Not PTPADO.AddTable(_OLEDBConnection, "tblCrewScheduleEmployees") Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCrewScheduleEmployees", "CrewScheduleEmpID", PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCrewScheduleEmployees", "CrewScheduleID", PTPADO.ColumnTypeEnum.IntegerColumnType) Then GoTo Cleanup
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCrewScheduleEmployees", "EmpID", PTPADO.ColumnTypeEnum.IntegerColumnType) Then GoTo Cleanup

        Catch ex As Exception
            _FailedMessage = "Method: Create"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Create Crew Schedule Employees Table", ex)
        End Try
        Return True

Cleanup:
        Return Nothing

    End Function

    Private Function pUpdateMidaRixSections() As Boolean

        ' The file sits beside the backend database. For example, C:\Data\BRIROTEC.mdb gives
        ' C:\Data\MidaRix Support\DatabaseFields.xml.
        Dim strDetailFile As String = IO.Path.GetDirectoryName(_BackendDB) & "\MidaRix Support\DatabaseFields.xml"
        Dim ds As New DatabaseDataset

        RaiseEvent UpdateProgress("Version 3.15: Updating BRIROTEC Word Files")

        Try

            ' A missing file returns False with its own message, but Execute then replaces that
            ' message with "Unable to update table structures."
            If Not IO.File.Exists(strDetailFile) Then
                _FailedMessage = "Method: pUpdateMidaRixSections" & Environment.NewLine & "Missing DatabaseFields.xml"
                Return False
            End If

            ds.ReadXml(strDetailFile)

            ' Each key must exist in the file. If it does not, FindByFieldKey gives no row,
            ' setting SQLStatement throws, and the general handler below rewraps the error.
            With ds.DatabaseFields
                .FindByFieldKey("CompanyName").SQLStatement = "SELECT TOP 1 [CompanyName] FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyAddressLine1").SQLStatement = "SELECT TOP 1 [Address] FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyAddressCity").SQLStatement = "SELECT TOP 1 [City] FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyAddressState").SQLStatement = "SELECT TOP 1 [StateOrProvince] FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyAddressZip").SQLStatement = "SELECT TOP 1 [PostalCode] FROM [tblMyCompanyInformation]"
                ' Joins the address parts with a CR LF line break; for example, "1 Elm", "Troy",
                ' "NY", "12180" gives "1 Elm" then "Troy, NY 12180" on the next line.
                .FindByFieldKey("CompanyAddress").SQLStatement = "SELECT TOP 1 [Address] & CHR(13) & CHR(10) & [City] & ', ' & [StateOrProvince] & ' ' & [PostalCode] FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyPhoneNumber").SQLStatement = "SELECT TOP 1 FORMAT([PhoneNumber], '(###) ###-####') FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyFaxNumber").SQLStatement = "SELECT TOP 1 FORMAT([FaxNumber], '(###) ###-####') FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyEmail").SQLStatement = "SELECT TOP 1 [Email] FROM [tblMyCompanyInformation]"
                .FindByFieldKey("CompanyWebsite").SQLStatement = "SELECT TOP 1 [Website] FROM [tblMyCompanyInformation]"
                ' The inner IIF turns an empty second line into NULL. When field [5] is empty or
                ' null, the client address skips it and no blank line appears; otherwise [5] gets
                ' its own line before the city.
                .FindByFieldKey("ProjectClientAddress").SQLStatement = "SELECT [Address] & CHR(13) & CHR(10) & IIF(IIF([5]='', NULL, [5]) IS NULL, '', [5] & CHR(13) & CHR(10)) & [City] & ', ' & [State] & ' ' & [Zip] FROM [tblContacts] WHERE ([ID]=(SELECT [Contact1] FROM [tblProjects] WHERE ([ProjectID]=@param_SelectedProjectSystemID)))"
                .FindByFieldKey("ProjectSiteAddress").SQLStatement = "SELECT  [Site Address] & CHR(13) & CHR(10) & IIF(IIF([4]='', NULL, [4]) IS NULL, '', [4] & CHR(13) & CHR(10)) & [Site City] & ', ' & [Site State] & ' ' & [Site Zip] FROM [tblProjects] WHERE ([ProjectID]=@param_SelectedProjectSystemID)"
            End With

            ' The edited dataset is written back over the same file, so the change persists only
            ' when every key was found.
            ds.WriteXml(strDetailFile)

            Return True

        Catch exOleDb As OleDb.OleDbException
            ' This one ErrorCode is swallowed, so control falls through to the final Return True.
            ' Any other OleDb error sets the message and rethrows.
            Select Case exOleDb.ErrorCode
                Case -2147467259
                    '' Already exists...we are ok - eat the exception
                Case Else
                    _FailedMessage = "Method: pUpdateMidaRixSections"
                    Throw New Exception(exOleDb.Message & Environment.NewLine & "Method: pUpdateMidaRixSections", exOleDb)
            End Select
        Catch ex As Exception
            _FailedMessage = "Method: Update"
            Throw New Exception(ex.Message & Environment.NewLine & "Method: Update BRIROTEC Word Files", ex)
        Finally
            Try

            Catch

            End Try

        End Try

        Return True

    End Function

#End Region

    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean

        Dim strCurVersion As String

        Try

            RaiseEvent UpdateStart("Version 3.15: Preparing to update...")

            ' The connection string is built from both database paths. The same connection object
            ' is used by every step and by the version read and write.
            _OLEDBConnection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            RaiseEvent UpdateProgress("Checking existing database version...")

            strCurVersion = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = strCurVersion

            ' Passing forceUpdate as True skips all version checks, and the steps run whatever the
            ' stored version is.
            If forceUpdate = False Then
                If Not strCurVersion.Equals(MINVERSION) Then
                    ' A version that is not 3.14, not older than it and not reported newer than
                    ' 3.15 falls through, and the 3.15 steps run.
                    If PTPADO.IsOlderVersion(strCurVersion, MINVERSION) Then
                        ' The previous updater gets the same two paths and runs without forcing.
                        ' If it fails, its message becomes this one and this update returns at
                        ' once.
                        _UpdatePrevious = New Update314
                        _UpdatePrevious.BackendDB = _BackendDB
                        _UpdatePrevious.SystemDB = _SystemDB
                        If Not _UpdatePrevious.Execute(False) Then
                            _FailedMessage = _UpdatePrevious.FailedMessage
                            RaiseEvent UpdateComplete("Version 3.14: Update failed!!!")
                            Return False
                        End If
                    ElseIf PTPADO.IsNewerVersion(strCurVersion, "3.15") Then
                        RaiseEvent UpdateComplete("Version 3.15: Update already applied.")
                        ' Returns success without touching the schema or the stored version.
                        Return True
                    End If
                End If
            End If

            RaiseEvent UpdateProgress("Version 3.15: Preparing to update...")

            If _FailedMessage Is Nothing AndAlso Not pUpdateTableStructures() Then
                _FailedMessage = "Unable to update table structures."
            End If

            If _FailedMessage Is Nothing AndAlso Not pUpdateTableData() Then
                ' The sub-steps can return False without setting a message, so the result may be
                ' just this prefix followed by an empty line.
                _FailedMessage = "Unable to update table data." & Environment.NewLine & _FailedMessage
            End If

            If _FailedMessage Is Nothing Then
                ' Writing through the DatabaseVersion property records the new version only after
                ' both steps succeeded.
                PTPADO.DatabaseVersion(_OLEDBConnection) = "3.15"
            End If

            RaiseEvent UpdateProgress("Version 3.15: Finishing update...")

            Try
                _OLEDBConnection.Close()
            Catch
                '' Do nothing - just close the connection
            End Try

        Catch ex As Exception
            ' Any exception from the steps, including the rewrapped ones, ends up here, and the
            ' stack trace is kept in the message.
            _FailedMessage = ex.Message & Environment.NewLine & "Stack: " & ex.StackTrace
        Finally

            ' Raised on success, failure and the early "already applied" return alike, because it
            ' sits in Finally.
            RaiseEvent VisibleChange(True)

            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then _OLEDBConnection.Close()
                ' The connection is disposed and cleared, so the next Execute always builds a
                ' fresh one.
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If

            ' On the early returns this event fires a second time, after the specific completion
            ' text raised in the Try block.
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.15: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.15 Update failed!!!")
            End If

        End Try

        Return _FailedMessage Is Nothing

    End Function

    ''' <summary>
    ''' All three events of the previous updater are forwarded as UpdateProgress. As a result, this
    ''' component's UpdateStart and UpdateComplete only ever describe the 3.15 run.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart

        RaiseEvent UpdateProgress(StatusText)

    End Sub
End Class
