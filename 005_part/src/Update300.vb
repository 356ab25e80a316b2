Imports System.Data.OleDb
Imports C1.C1Zip
Imports System.IO

#Region " Version 3.00 Update Class "
''' <summary>
''' Upgrades a backend database from version 2.77 to 3.00. Set BackendDB and SystemDB, then call
''' Execute once per instance. Progress goes out through the four events, and FailedMessage holds
''' the reason when Execute returns False.
''' </summary>
Public Class Update300
    Inherits System.ComponentModel.Component

    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)
    ''' <summary>
    ''' Raised from the Finally block of Execute on every run. On the early-return paths (the 2.77
    ''' upgrade failing) it is raised once before returning and again from Finally, so listeners can
    ''' see it twice.
    ''' </summary>
    Public Event UpdateComplete(ByVal StatusText As String)
    ''' <summary>
    ''' Execute always raises this with True in its Finally block, whatever the outcome.
    ''' </summary>
    Public Event VisibleChange(ByVal Value As Boolean)
    ''' <summary>
    ''' Declared WithEvents so the 2.77 upgrade's events can be passed on to this class's listeners.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update277

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding the component to the container means it is disposed along with the container.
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

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

#End Region

#Region " Local Variables And Constants "
    Private _BackendDB As String
    Private _SystemDB As String
    Private _OLEDBConnection As OleDb.OleDbConnection
    Private _FailedMessage As String
    ''' <summary>
    ''' The version the backend must be at before the 3.00 steps run. Older backends are upgraded
    ''' through Update277 first.
    ''' </summary>
    Private Const MINVERSION As String = "2.77"
    Private _CurrentVersion As String
#End Region

#Region " Upgrade Properties "
    ''' <summary>
    ''' Path of the backend database. It is used for the OLE DB connection, for the DAO security
    ''' step, and to reset BRIROTECRegistry.BackendPath on success.
    ''' </summary>
    Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property

    ''' <summary>
    ''' Passed on to the connection string and to the 2.77 upgrade. The DAO security step uses its
    ''' own workgroup file instead.
    ''' </summary>
    Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing after a successful Execute. Otherwise it holds the first failing step's message, or
    ''' the exception text and stack trace.
    ''' </summary>
    ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property
#End Region

#Region " Function: Update Table Structures "
    ''' <summary>
    ''' Applies every schema change before any data step runs. Returns False as soon as one helper
    ''' reports failure.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean
        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating table structures...")
        ' The order matters. Later steps write to columns and tables created here: the contract
        ' type Description, the Custom columns as text, the site condition tables, GlobalSettings
        ' and tblTemplates.
        If Not Me.pUpdateContactsTable() Then Return False
        If Not Me.pCreateTemplatesTable() Then Return False
        If Not Me.pCreateProjectImageMapTable() Then Return False
        If Not Me.pUpdateContractTypesTable() Then Return False
        If Not Me.pUpdateEmployeesTable() Then Return False
        If Not Me.pUpdateProjectsTable() Then Return False
        If Not Me.pCreateSiteConditionsTable() Then Return False
        If Not Me.pCreateGeoPointPixTable() Then Return False
        If Not Me.pCreateGlobalSettingsTable() Then Return False
        If Not Me.pUpdateInvoiceTable() Then Return False
        Return True
    End Function
#End Region

#Region " Function: Update Billing Status "
    Private Function pUpdateBillingStatus() As Boolean
        Dim oleConnectionWasClosed As Boolean

        ' Changes only the row with ID 10. If that row does not exist, nothing is changed and no
        ' error is raised.
        Dim oleBillingStatus As OleDb.OleDbCommand = New OleDbCommand("UPDATE PullDownLists SET " & _
                                                                       "PullDownLists.[Billing Status] = 'Partial Billing' WHERE " & _
                                                                       "(ID=10)", _OLEDBConnection)

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Billing Status Types...")

        ' Update the Billing Status list, add the Partial Billing Text
        ' Don't forget to remove the Parameters if you end up supporting
        ' the fields as parameters.
        Try
            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If
            oleBillingStatus.ExecuteNonQuery()

        Catch ex As OleDbException
            ' Errors with this code are ignored and the step still returns True. Any statement
            ' after the one that failed is skipped.
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Billing Status", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Billing Status", ex)
        Finally
            Try
                If oleConnectionWasClosed Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Extract New Resource Files "
    Private Function pExtractResourceFiles() As Boolean
        Const SUPPORTFILES As String = "MidaRix Support.zip"
        Dim resFile As String = IO.Path.GetTempFileName
        Dim zFile As BRIROTECZip

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Extracting required resource files...")
        Try
            ' If the embedded zip cannot be saved, the step returns True without extracting
            ' anything.
            If BRIROTECResources.SaveEmbeddedResource("BRIROTECDatabaseLib", SUPPORTFILES, resFile) Then
                ' Runs before Execute sets BRIROTECRegistry.BackendPath from _BackendDB, so files go
                ' under the path already registered.
                zFile = New BRIROTECZip(resFile, BRIROTECRegistry.BackendPath)
                zFile.ExtractPath = BRIROTECRegistry.BackendPath
                ' The result of the extraction becomes the result of this step.
                Return zFile.Extract(False)
            End If

        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Extract Resource Files", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Extract Resource Files", ex)
        Finally
            Try
                File.Delete(resFile)
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update Check Lists "
    Private Function pUpdateCheckLists() As Boolean
        ' Local variables
        Dim oleConnectionWasClosed As Boolean

        ' Create our command object
        Dim oleChecklistsCommand As OleDb.OleDbCommand = New OleDbCommand("UPDATE tblCheckLists SET " & _
                                                                           "tblCheckLists.[Title] = 'UNKNOWN' WHERE " & _
                                                                           "(tblCheckLists.[Title] IS NULL)", _OLEDBConnection)

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Check lists...")

        ' Update the Checklists. If there are records with null Title
        ' they should be set to Unknown.  See H# 368/469
        Try
            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If
            oleChecklistsCommand.ExecuteNonQuery()

        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Check Lists", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Check Lists", ex)
        Finally
            Try
                If oleConnectionWasClosed Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update tblContractTypes Names "
    Private Function pUpdateContractTypesName() As Boolean
        ' Create our data adapter, we need update commands so we can save the changes
        Dim oleContractTypesAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT ID, Name, Description " & _
                                                                               "FROM tblContractTypes", _OLEDBConnection)
        Dim oleContractTypesBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(oleContractTypesAdapter)
        Dim oleContractTypesDS As Update300Dataset = New Update300Dataset

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating contract types...")

        Try
            ' Needs the Description column and the widened Name column that
            ' pUpdateContractTypesTable adds earlier, in pUpdateTableStructures.
            oleContractTypesAdapter.UpdateCommand = oleContractTypesBuilder.GetUpdateCommand

            oleContractTypesAdapter.Fill(oleContractTypesDS.tblContractTypes)
            For Each DataRow As Update300Dataset.tblContractTypesRow In oleContractTypesDS.tblContractTypes
                ' Wraps each name in "</" and "/>" unless it already has them, so a second run
                ' changes nothing. For example, "Lump Sum" becomes "</Lump Sum/>".
                If Not DataRow("Name").ToString.StartsWith("</") Then
                    DataRow("Name") = "</" & DataRow("Name").ToString
                End If
                If Not DataRow("Name").ToString.EndsWith("/>") Then
                    DataRow("Name") = DataRow("Name").ToString & "/>"
                End If
                ' Description is the name with every "</" and "/>" removed, not only the outer
                ' ones. For example, "</Lump Sum/>" gives "Lump Sum".
                DataRow("Description") = DataRow("Name").ToString.Replace("</", "").Replace("/>", "")
            Next
            oleContractTypesAdapter.Update(oleContractTypesDS.tblContractTypes)

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Contract Types", ex)
        Finally
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update Quarter Quarter, Section, Township and Range Values "
    Private Function pUpdateQQSTRValues() As Boolean

        ' Local variables
        Dim bInsert As Boolean

        ' Create our Data Adapter 
        Dim oleQQSTRAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT ID, " & _
                                                                       "TownShip, Range FROM PullDownLists ORDER BY ID", _OLEDBConnection)
        Dim oleQQSTRBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(oleQQSTRAdapter)

        ' Create our DataSets 
        Dim oleQQSTRDS As Update300Dataset = New Update300Dataset
        ' Will hold our NEW values
        Dim oleQQSTR_NEW_DS As Update300Dataset = New Update300Dataset

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating QQSTR value list...")

        ' Update the Pulldown Lists with the QQSTR values
        Try
            ' Load up our Insert and Update Commands
            oleQQSTRAdapter.UpdateCommand = oleQQSTRBuilder.GetUpdateCommand

            ' Get our current list to see what is there
            oleQQSTRAdapter.Fill(oleQQSTRDS.PullDownLists)

            ' Open our XML file that holds the values we want
            Dim oleResStream As Stream = _
                System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("QQSTRUpdate300.xml")

            ' Read in the values into our XML Dataset
            oleQQSTR_NEW_DS.ReadXml(oleResStream)

            ' Close our resource stream
            oleResStream.Close()

            ' Add any new values to our current Pulldown Lists table
            For Each PDLRow As Update300Dataset.PullDownListsRow In oleQQSTR_NEW_DS.PullDownLists
                ' See if we have this row in the current DB, if so
                ' we'll update just our Township and Range values
                ' If we don't have the row, we'll create a new one
                Dim OriginalPDLRow As Update300Dataset.PullDownListsRow = oleQQSTRDS.PullDownLists.FindByID(PDLRow.ID)
                ' Rows are matched by ID. A matched row gets only Township and Range overwritten,
                ' and the XML rows with no match are added as new rows.
                If OriginalPDLRow Is Nothing Then
                    bInsert = True
                    OriginalPDLRow = oleQQSTRDS.PullDownLists.NewPullDownListsRow
                    OriginalPDLRow.ID = PDLRow.ID
                End If
                OriginalPDLRow.Township = PDLRow.Township
                OriginalPDLRow.Range = PDLRow.Range

                ' Add or update this row
                If bInsert Then
                    oleQQSTRDS.PullDownLists.AddPullDownListsRow(OriginalPDLRow)
                    ' Reset after each add, so the next XML row starts as an update again.
                    bInsert = False
                End If
            Next

            ' Save our changes, notice we are only updating the changed column!
            oleQQSTRAdapter.Update(oleQQSTRDS.PullDownLists)

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update QQSTR Values", ex)
        Finally
        End Try
        Return True
    End Function
#End Region

#Region " Function: Create New Directory Structure "
    Private Function pCreateDirectoryStructure() As Boolean
        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating directory structure...")

        Try
            ' Create our directory structure
            System.IO.Directory.CreateDirectory(BRIROTECRegistry.BackendPath & "\Project Image Maps")
            System.IO.Directory.CreateDirectory(BRIROTECRegistry.BackendPath & "\GeoPoint Image Maps")
            System.IO.Directory.CreateDirectory(BRIROTECRegistry.BackendPath & "\MidaRix Support")
            System.IO.Directory.CreateDirectory(BRIROTECRegistry.BackendPath & "\MidaRix Support\Sections")
            System.IO.Directory.CreateDirectory(BRIROTECRegistry.BackendPath & "\MidaRix Support\Templates")

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Create Directory Structure", ex)
        Finally
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update Credit Card Security "
    Private Function pUpdateCreditCardSecurity() As Boolean
        ' Handle security for the Creditcard table;
        Dim pDBEngine As dao.DBEngine
        Dim pwSpace As dao.Workspace
        Dim DB As dao.Database
        Dim cont As dao.Container
        Dim doc As dao.Document

        Try
            pDBEngine = New dao.DBEngine
            ' Uses the workgroup file in the front-end folder, not the SystemDB property used for
            ' the OLE DB connection.
            pDBEngine.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")

            pwSpace = pDBEngine.CreateWorkspace("Secured", "SysAdmin", "<WORKGROUP_PASSWORD>")
            DB = pwSpace.OpenDatabase(_BackendDB)
            cont = DB.Containers.Item("Tables")
            ' In DAO, Permissions applies to the account most recently named in UserName. Each
            ' UserName line must therefore stay directly before its own Permissions line.
            doc = cont.Documents.Item("tblCreditCards")
            doc.UserName = "SysAdmin"
            ' SysAdmin keeps this permission mask. Each account and group below is set to 0,
            ' meaning no permissions on tblCreditCards.
            doc.Permissions = 983294
            doc.UserName = "DefaultUser"
            doc.Permissions = 0
            doc.UserName = "Admin"
            doc.Permissions = 0
            doc.UserName = "Admins"
            doc.Permissions = 0
            doc.UserName = "DefaultData"
            doc.Permissions = 0
            doc.UserName = "Users"
            doc.Permissions = 0
            Return True

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Credit Card Security", ex)
        Finally
            ' If opening failed, DB or pwSpace is still Nothing, so each is closed only when set.
            ' This inner Try absorbs any close error, so the original error is the one that reaches the caller.
            Try
                If Not DB Is Nothing Then DB.Close()
                If Not pwSpace Is Nothing Then pwSpace.Close()
            Catch
            End Try

            ' Releases the DAO COM references as soon as possible, so the backend is not left
            ' open.
            doc = Nothing
            cont = Nothing
            DB = Nothing
            pwSpace = Nothing
            pDBEngine = Nothing
        End Try

    End Function
#End Region

#Region " Function: Update Report Titles "
    Private Function pUpdateReports() As Boolean
        Dim oleConnectionWasClosed As Boolean

        Dim oleReportCommand As OleDbCommand = New OleDbCommand("UPDATE tblReports SET " & _
                                                                "[Report Types] = 'Active ""Record of Drawing"" Project List' WHERE " & _
                                                                "(ID=1)", _OLEDBConnection)

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Reports...")

        ' Update the Report list, add the ""Record of Drawing""
        ' Don't forget to remove the Parameters if you end up supporting
        ' the fields as parameters.
        Try
            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If
            oleReportCommand.ExecuteNonQuery()

            ' IDs 1 and 24 are overwritten on every run. IDs 76, 77, 100 and 101 below are added
            ' only when missing, so a re-run does not fail on duplicate keys.
            oleReportCommand = New OleDbCommand("UPDATE tblReports SET " & _
                                                "[Report Types] = 'Time Card Report', [By Date?] = True WHERE " & _
                                                "(ID=24)", _OLEDBConnection)
            oleReportCommand.ExecuteNonQuery()

            ' Add new Reports, we should check to make sure they don't exist already
            ' and if they do the Update Reports code should call them something else
            oleReportCommand = New OleDbCommand("SELECT COUNT([ID]) FROM tblReports WHERE " & _
                                                "([ID]=76)", _OLEDBConnection)
            If CInt(oleReportCommand.ExecuteScalar) = 0 Then
                oleReportCommand = New OleDbCommand("INSERT INTO tblReports ([ID], [Report Types], [Report Name], [View], [Category]) VALUES " & _
                                                    "(76, 'Estimates(New Contacts) to Go Jobs', 'frmEstimateToGo', 'F', 1)", _OLEDBConnection)
                oleReportCommand.ExecuteNonQuery()
            End If
            oleReportCommand = New OleDbCommand("SELECT COUNT([ID]) FROM tblReports WHERE " & _
                                                "([ID]=77)", _OLEDBConnection)
            If CInt(oleReportCommand.ExecuteScalar) = 0 Then
                oleReportCommand = New OleDbCommand("INSERT INTO tblReports ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [42]) VALUES " & _
                                                    "(77, 'Weekly TimeSheet Summary', 'rptMMR', 'F', 1, -1, -1)", _OLEDBConnection)
                oleReportCommand.ExecuteNonQuery()
            End If
            oleReportCommand = New OleDbCommand("SELECT COUNT([ID]) FROM tblReports WHERE " & _
                                                "([ID]=100)", _OLEDBConnection)
            If CInt(oleReportCommand.ExecuteScalar) = 0 Then
                oleReportCommand = New OleDbCommand("INSERT INTO tblReports ([ID], [Report Types], [Report Name], [42]) VALUES " & _
                                                    "(100, 'Project Billing/Payroll Comparison', 'rptProjectLabor', TRUE)", _OLEDBConnection)
                oleReportCommand.ExecuteNonQuery()
            End If
            oleReportCommand = New OleDbCommand("SELECT COUNT([ID]) FROM tblReports WHERE " & _
                                                "([ID]=101)", _OLEDBConnection)
            If CInt(oleReportCommand.ExecuteScalar) = 0 Then
                oleReportCommand = New OleDbCommand("INSERT INTO tblReports ([ID], [Report Types], [Report Name], [42]) VALUES " & _
                                                    "(101, 'CAD Order Report', 'frmReportCADOrderheader', TRUE)", _OLEDBConnection)
                oleReportCommand.ExecuteNonQuery()
            End If

        Catch ex As OleDbException
            Select Case ex.ErrorCode
                ' If this code is raised part way through, the report changes that follow it are
                ' not made, but the step is still counted as a success.
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Reports", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Reports", ex)
        Finally
            Try
                If oleConnectionWasClosed Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Create/Update tblSiteCondCategory Table "
    Private Function pUpdateSiteCondCategories() As Boolean
        ' Create our data adapter, we need update commands so we can save the changes
        Dim oleSiteCondCategoryAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT CategoryID, Category FROM tblSiteCondCategory ORDER BY CategoryID", _OLEDBConnection)
        Dim oleSiteCondCategoryBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(oleSiteCondCategoryAdapter)
        Dim oleSiteCondCategoriesDS As Update300Dataset = New Update300Dataset
        Dim oleCatRow As Update300Dataset.tblSiteCondCategoryRow

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Site Condition Categories...")

        Try
            oleSiteCondCategoryAdapter.UpdateCommand = oleSiteCondCategoryBuilder.GetUpdateCommand
            oleSiteCondCategoryAdapter.InsertCommand = oleSiteCondCategoryBuilder.GetInsertCommand

            oleSiteCondCategoryAdapter.Fill(oleSiteCondCategoriesDS.tblSiteCondCategory)

            ' Check to see if this Category already exists, if so don't add it again
            ' This is just good over kill
            With oleSiteCondCategoriesDS.tblSiteCondCategory
                ' The IDs 1 to 6 are fixed because pUpdateSiteConditions writes these numbers as
                ' CategoryID. Existing rows with these IDs are kept as they are, even if their
                ' names differ.
                oleCatRow = .FindByCategoryID(1)
                If oleCatRow Is Nothing Then .AddtblSiteCondCategoryRow(1, "Brush")

                oleCatRow = .FindByCategoryID(2)
                If oleCatRow Is Nothing Then .AddtblSiteCondCategoryRow(2, "Trees")

                oleCatRow = .FindByCategoryID(3)
                If oleCatRow Is Nothing Then .AddtblSiteCondCategoryRow(3, "Slope")

                oleCatRow = .FindByCategoryID(4)
                If oleCatRow Is Nothing Then .AddtblSiteCondCategoryRow(4, "Wetlands")

                oleCatRow = .FindByCategoryID(5)
                If oleCatRow Is Nothing Then .AddtblSiteCondCategoryRow(5, "Access")

                oleCatRow = .FindByCategoryID(6)
                If oleCatRow Is Nothing Then .AddtblSiteCondCategoryRow(6, "Improvements")
            End With

            oleSiteCondCategoryAdapter.Update(oleSiteCondCategoriesDS.tblSiteCondCategory)
            Return True

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Site COndition Categories", ex)
        Finally
        End Try
    End Function
#End Region

#Region " Function: Update Site Conditions "
    Private Function pUpdateSiteConditions() As Boolean
        ' Local variables
        Dim oleConnectionWasClosed As Boolean
        ' Create our command objects
        Dim oleCommand As OleDbCommand = New OleDbCommand
        Dim fSiteCondValue As Single
        Dim bOldValuesDeleted As Boolean

        ' Create our DataSets 
        Dim oleDS As Update300Dataset = New Update300Dataset
        Dim oleNewDS As Update300Dataset = New Update300Dataset

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Site Conditions...")

        Try
            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If

            ' Get the old records
            Dim oleAdapter As OleDbDataAdapter = _
                New OleDbDataAdapter("SELECT [ID], [Wetlands?], [WetlandsValue], " & _
                         "[Trees?], [TreesValue], " & _
                         "[Slope?], [SlopeValue], " & _
                         "[Improvements?], [ImprovementsValue], " & _
                         "[Brush?], [BrushValue], " & _
                         "[Access?], [AccessValue] " & _
                         "FROM PullDownLists ORDER BY ID", _OLEDBConnection)
            oleAdapter.Fill(oleDS.PullDownLists)

            ' Get the new records
            oleAdapter = New OleDbDataAdapter("SELECT CondValueID, Condition, ConditionValue, " & _
                                                "CategoryID FROM tblSiteCondValues", _OLEDBConnection)
            Dim oleBuilder As OleDbCommandBuilder
            oleBuilder = New OleDbCommandBuilder(oleAdapter)
            oleAdapter.UpdateCommand = oleBuilder.GetUpdateCommand
            oleAdapter.InsertCommand = oleBuilder.GetInsertCommand

            ' Delete all the old records from the NEW table!
            oleCommand = New OleDbCommand("DELETE FROM tblSiteCondValues", _OLEDBConnection)
            oleCommand.ExecuteNonQuery()
            bOldValuesDeleted = True

            ' Run through each OLD record and add the new ones
            For Each oleRow As Update300Dataset.PullDownListsRow In oleDS.PullDownLists
                ' Brush
                If Not oleRow.Is_Brush_Null Then
                    ' Null and empty condition texts are skipped. Text with a null value is still
                    ' added, with a value of 0.
                    If oleRow._Brush_ <> String.Empty Then
                        fSiteCondValue = 0
                        ' The value passes through a Single before CDbl. Written as Double it
                        ' keeps only Single precision, so 0.1 is stored as about
                        ' 0.100000001490116.
                        If Not oleRow.IsBrushValueNull Then fSiteCondValue = oleRow.BrushValue
                        ' Only for those with a value!
                        oleNewDS.tblSiteCondValues.AddtblSiteCondValuesRow(oleRow._Brush_, CDbl(fSiteCondValue), 1)
                    End If
                End If
                ' Trees
                If Not oleRow.Is_Trees_Null Then
                    If oleRow._Trees_ <> String.Empty Then
                        fSiteCondValue = 0
                        If Not oleRow.IsTreesValueNull Then fSiteCondValue = oleRow.TreesValue
                        ' Only for those with a value!
                        oleNewDS.tblSiteCondValues.AddtblSiteCondValuesRow(oleRow._Trees_, CDbl(fSiteCondValue), 2)
                    End If
                End If
                ' Slope
                If Not oleRow.Is_Slope_Null Then
                    If oleRow._Slope_ <> String.Empty Then
                        fSiteCondValue = 0
                        If Not oleRow.IsSlopeValueNull Then fSiteCondValue = oleRow.SlopeValue
                        ' Only for those with a value!
                        oleNewDS.tblSiteCondValues.AddtblSiteCondValuesRow(oleRow._Slope_, CDbl(fSiteCondValue), 3)
                    End If
                End If
                ' Wetlands
                If Not oleRow.Is_Wetlands_Null Then
                    If oleRow._Wetlands_ <> String.Empty Then
                        fSiteCondValue = 0
                        If Not oleRow.IsWetlandsValueNull Then fSiteCondValue = oleRow.WetlandsValue
                        ' Only for those with a value!
                        oleNewDS.tblSiteCondValues.AddtblSiteCondValuesRow(oleRow._Wetlands_, CDbl(fSiteCondValue), 4)
                    End If
                End If
                ' Access
                If Not oleRow.Is_Access_Null Then
                    If oleRow._Access_ <> String.Empty Then
                        fSiteCondValue = 0
                        If Not oleRow.IsAccessValueNull Then fSiteCondValue = oleRow.AccessValue
                        ' Only for those with a value!
                        oleNewDS.tblSiteCondValues.AddtblSiteCondValuesRow(oleRow._Access_, CDbl(fSiteCondValue), 5)
                    End If
                End If
                ' Improvements
                If Not oleRow.Is_Improvements_Null Then
                    If oleRow._Improvements_ <> String.Empty Then
                        fSiteCondValue = 0
                        If Not oleRow.IsImprovementsValueNull Then fSiteCondValue = oleRow.ImprovementsValue
                        ' Only for those with a value!
                        oleNewDS.tblSiteCondValues.AddtblSiteCondValuesRow(oleRow._Improvements_, CDbl(fSiteCondValue), 6)
                    End If
                End If
            Next

            ' Save changes, What? I actually inserted values into this table, just use
            ' this command to save my inserts.
            oleAdapter.Update(oleNewDS.tblSiteCondValues)

            ' Add in new records to tblSiteConditions from the old project records
            oleAdapter = New OleDbDataAdapter("SELECT ProjectID, [Site Brush?], [Site Trees?], [Site Slope?], " & _
                                              "[Site Wetlands?], [Site Access?], [Site Improvements?] " & _
                                              "FROM tblProjects ORDER BY ProjectID", _OLEDBConnection)
            oleAdapter.Fill(oleNewDS.tblProjects)

            ' Add Existing conditions, 2.77 Master used to create the tables tblSiteCondValues and tblSiteConditions
            ' to this we will add the Existing conditions that may already be out there!
            oleAdapter = New OleDbDataAdapter("SELECT ConditionID, ProjectID, CategoryID, Condition, " & _
                "ConditionValue, ConditionCoverage FROM tblSiteConditions", _OLEDBConnection)
            oleBuilder = New OleDbCommandBuilder(oleAdapter)
            oleAdapter.UpdateCommand = oleBuilder.GetUpdateCommand
            oleAdapter.InsertCommand = oleBuilder.GetInsertCommand
            oleAdapter.Fill(oleNewDS.tblSiteConditions)

            ' We will loop through each Database record and see if we need to add a Existing Conditions record
            For Each aProject As Update300Dataset.tblProjectsRow In oleNewDS.tblProjects
                ' Keeps the window responding while a large project table is processed.
                System.Windows.Forms.Application.DoEvents()
                ' See if we have existing conditions for for this project RECORD    
                Dim siteCondView As DataView = New DataView(oleNewDS.tblSiteConditions)
                ' A project that already has any condition row, whether from an earlier run or
                ' from 2.77, gets no new rows. That is what stops duplicates on a re-run.
                siteCondView.RowFilter = "ProjectID=" & aProject.ProjectID
                ' If we didn't find any records then add some
                If siteCondView.Count = 0 Then
                    ' Add a condtion record for this project for each value did the
                    ' user add earlier. Notice We set the Coverage value to ZERO, the
                    ' updated program should take this value and set it to something 
                    ' we can work with.
                    ' With these 6 checks we insure that each condition is each added only once, we are
                    ' going to assume that the user have fixed any problems from the 2.48 update!
                    If Not aProject.Is_Site_Brush_Null Then
                        If aProject._Site_Brush_ <> String.Empty Then
                            Dim projSiteCondRow As Update300Dataset.tblSiteConditionsRow = oleNewDS.tblSiteConditions.NewtblSiteConditionsRow
                            projSiteCondRow.ProjectID = aProject.ProjectID
                            projSiteCondRow.CategoryID = 1
                            projSiteCondRow.Condition = aProject._Site_Brush_
                            ' Only ConditionValue is set to zero. ConditionCoverage is not
                            ' assigned here.
                            projSiteCondRow.ConditionValue = 0
                            oleNewDS.tblSiteConditions.AddtblSiteConditionsRow(projSiteCondRow)
                        End If
                    End If
                    If Not aProject.Is_Site_Trees_Null Then
                        If aProject._Site_Trees_ <> String.Empty Then
                            Dim projSiteCondRow As Update300Dataset.tblSiteConditionsRow = oleNewDS.tblSiteConditions.NewtblSiteConditionsRow
                            projSiteCondRow.ProjectID = aProject.ProjectID
                            projSiteCondRow.CategoryID = 2
                            projSiteCondRow.Condition = aProject._Site_Trees_
                            projSiteCondRow.ConditionValue = 0
                            oleNewDS.tblSiteConditions.AddtblSiteConditionsRow(projSiteCondRow)
                        End If
                    End If
                    If Not aProject.Is_Site_Slope_Null Then
                        If aProject._Site_Slope_ <> String.Empty Then
                            Dim projSiteCondRow As Update300Dataset.tblSiteConditionsRow = oleNewDS.tblSiteConditions.NewtblSiteConditionsRow
                            projSiteCondRow.ProjectID = aProject.ProjectID
                            projSiteCondRow.CategoryID = 3
                            projSiteCondRow.Condition = aProject._Site_Slope_
                            projSiteCondRow.ConditionValue = 0
                            oleNewDS.tblSiteConditions.AddtblSiteConditionsRow(projSiteCondRow)
                        End If
                    End If
                    If Not aProject.Is_Site_Wetlands_Null Then
                        If aProject._Site_Wetlands_ <> String.Empty Then
                            Dim projSiteCondRow As Update300Dataset.tblSiteConditionsRow = oleNewDS.tblSiteConditions.NewtblSiteConditionsRow
                            projSiteCondRow.ProjectID = aProject.ProjectID
                            projSiteCondRow.CategoryID = 4
                            projSiteCondRow.Condition = aProject._Site_Wetlands_
                            projSiteCondRow.ConditionValue = 0
                            oleNewDS.tblSiteConditions.AddtblSiteConditionsRow(projSiteCondRow)
                        End If
                    End If
                    If Not aProject.Is_Site_Access_Null Then
                        If aProject._Site_Access_ <> String.Empty Then
                            Dim projSiteCondRow As Update300Dataset.tblSiteConditionsRow = oleNewDS.tblSiteConditions.NewtblSiteConditionsRow
                            projSiteCondRow.ProjectID = aProject.ProjectID
                            projSiteCondRow.CategoryID = 5
                            projSiteCondRow.Condition = aProject._Site_Access_
                            projSiteCondRow.ConditionValue = 0
                            oleNewDS.tblSiteConditions.AddtblSiteConditionsRow(projSiteCondRow)
                        End If
                    End If
                    If Not aProject.Is_Site_Improvements_Null Then
                        If aProject._Site_Improvements_ <> String.Empty Then
                            Dim projSiteCondRow As Update300Dataset.tblSiteConditionsRow = oleNewDS.tblSiteConditions.NewtblSiteConditionsRow
                            projSiteCondRow.ProjectID = aProject.ProjectID
                            projSiteCondRow.CategoryID = 6
                            projSiteCondRow.Condition = aProject._Site_Improvements_
                            projSiteCondRow.ConditionValue = 0
                            oleNewDS.tblSiteConditions.AddtblSiteConditionsRow(projSiteCondRow)
                        End If
                    End If
                End If
            Next

            ' Save changes
            oleAdapter.Update(oleNewDS.tblSiteConditions)

        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error, unless the old values were already deleted
                    If bOldValuesDeleted Then Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Site Conditions", ex)
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Site Conditions", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Site Conditions", ex)
        Finally
            Try
                If oleConnectionWasClosed Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update Wordtemplates "
    Private Function pUpdateTemplates() As Boolean
        Dim bInsert As Boolean
        ' Create our Data Adapter 
        Dim oleTemplatesAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT ID, " & _
                                                                              "Description, FileName, " & _
            "Type " & _
                                                                              "FROM tblTemplates ORDER BY ID", _OLEDBConnection)
        Dim oleTemplatesBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(oleTemplatesAdapter)

        ' Create our DataSets 
        Dim oleTemplates As Update300Dataset = New Update300Dataset
        ' Will hold our NEW values
        Dim oleTemplates_NEW_DS As Update300Dataset = New Update300Dataset

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Tempates...")

        ' Update the Templates
        Try
            ' First clear the current table, we are going to rewrite it!
            Dim oleCommand As OleDbCommand = _
                New OleDbCommand("DELETE FROM tblTemplates", _OLEDBConnection)
            oleCommand.ExecuteNonQuery()

            ' Load up our Insert and Update Commands
            oleTemplatesAdapter.UpdateCommand = oleTemplatesBuilder.GetUpdateCommand

            ' Get our current list to see what is there
            oleTemplatesAdapter.Fill(oleTemplates.TemplateList)

            ' Open our XML file that holds the values we want
            Dim oleResStream As Stream = _
                System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("MidaRixTemplates.xml")

            ' Read in the values into our XML Dataset
            oleTemplates_NEW_DS.ReadXml(oleResStream)

            ' Close our resource stream
            oleResStream.Close()

            ' Add any new values to our current Templates table
            For Each TempRow As Update300Dataset.TemplateListRow In oleTemplates_NEW_DS.TemplateList
                ' See if we have this row in the current DB, if so
                ' we'll update just our name, or description
                ' If we don't have the row, we'll create a new one
                Dim OriginalTempRow As Update300Dataset.TemplateListRow = oleTemplates.TemplateList.FindByFilename(TempRow.Filename)
                If OriginalTempRow Is Nothing Then
                    bInsert = True
                    OriginalTempRow = oleTemplates.TemplateList.NewTemplateListRow
                End If
                OriginalTempRow.Filename = TempRow.Filename
                OriginalTempRow.Description = TempRow.Description
                ' IsSystemTemplate is not set from the XML.
                OriginalTempRow.Type = TempRow.Type

                ' Add or update this row
                If bInsert Then
                    oleTemplates.TemplateList.AddTemplateListRow(OriginalTempRow)
                    bInsert = False
                End If
            Next

            ' Save our changes, notice we are only updating the changed column!
            oleTemplatesAdapter.Update(oleTemplates.TemplateList)

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Templates", ex)
        Finally
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update The Global Settings Table "
    Private Function pUpdateGlobalSettings() As Boolean
        ' Local variables
        Dim oleConnectionWasClosed As Boolean

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Global Settings...")

        ' Update the Global settings records
        Try
            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If
            ' Keep any old time value
            Dim oleCommand As OleDbCommand = _
                New OleDbCommand("INSERT INTO GlobalSettings ([SettingName], [SettingValue]) VALUES " & _
                        "('DailyShutDownTime', '')", _OLEDBConnection)
            ' No count check guards this insert, unlike the report inserts.
            oleCommand.ExecuteNonQuery()
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Global Settings", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Global Settings", ex)
        Finally
            Try
                If oleConnectionWasClosed Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Updates Projects Custom Field List "
    Private Function pUpdateProjectCustomFields() As Boolean
        ' Create our Data Adapter 
        Dim oleQuestOnlyAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT ID, " & _
                                                                           "[Custom 1], [Custom 2], [Custom 3], [Custom 4], " & _
                                  "[Custom 5], [Custom 6], [Custom 7], [Custom 8] " & _
                                                                           "FROM PullDownLists ORDER BY ID", _OLEDBConnection)
        Dim oleProjectsAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT [ProjectID], " & _
                                                                          "[Custom 1] AS Custom1, [Custom 2] AS Custom2, " & _
                                                                   "[Custom 3] AS Custom3, [Custom 4] AS Custom4, " & _
                                                                   "[Custom 5] AS Custom5, [Custom 6] AS Custom6, " & _
                                                                   "[Custom 7] AS Custom7, [Custom 8] AS Custom8 " & _
                                                                          "FROM tblProjects ORDER BY ProjectID", _OLEDBConnection)
        ' Create our DataSets 
        Dim CombDS As Update300Dataset = New Update300Dataset
        Dim oleCommand As OleDbCommand
        Dim sSQL As String
        Dim myReturnValue As String

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Project Custom Field list...")

        ' Unlike most steps, this one does not open the connection itself, and no error code is
        ' ignored here.
        Try
            ' Get our Quest and Project data
            oleQuestOnlyAdapter.Fill(CombDS.PullDownLists)
            oleProjectsAdapter.Fill(CombDS.tblProjects)

            ' Update the Project custom fields
            For Each oleProjectRow As Update300Dataset.tblProjectsRow In CombDS.tblProjects
                ' Only update if there is a value in the select field
                If Not oleProjectRow.IsCustom1Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom1) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        ' IsNumeric accepts decimals, and CInt rounds them, so "12.6" looks up ID
                        ' 13. A number outside the Integer range throws, which fails the whole
                        ' step.
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom1))
                        ' An ID with no matching PullDownLists row, or a null Custom entry on that
                        ' row, leaves the project value as it was.
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_1Null Then
                                myReturnValue = oleQRow.Custom_1
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 1] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If

                If Not oleProjectRow.IsCustom2Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom2) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom2))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_2Null Then
                                myReturnValue = oleQRow.Custom_2
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 2] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
                If Not oleProjectRow.IsCustom3Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom3) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom3))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_3Null Then
                                myReturnValue = oleQRow.Custom_3
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 3] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
                If Not oleProjectRow.IsCustom4Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom4) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom4))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_4Null Then
                                myReturnValue = oleQRow.Custom_4
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 4] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
                If Not oleProjectRow.IsCustom5Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom5) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom5))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_5Null Then
                                myReturnValue = oleQRow.Custom_5
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 5] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
                If Not oleProjectRow.IsCustom6Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom6) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom6))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_6Null Then
                                myReturnValue = oleQRow.Custom_6
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 6] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
                If Not oleProjectRow.IsCustom7Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom7) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom7))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_7Null Then
                                myReturnValue = oleQRow.Custom_7
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 7] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
                If Not oleProjectRow.IsCustom8Null Then
                    ' Make sure we have a number, don't forget blank entries
                    If IsNumeric(oleProjectRow.Custom8) Then
                        ' Find this QUEST entry
                        Dim oleQRow As Update300Dataset.PullDownListsRow
                        oleQRow = CombDS.PullDownLists.FindByID(CInt(oleProjectRow.Custom8))
                        If Not IsNothing(oleQRow) Then
                            If Not oleQRow.IsCustom_8Null Then
                                myReturnValue = oleQRow.Custom_8
                                ' The value goes in as a parameter, so quotes in it are kept as they are
                                sSQL = "UPDATE tblProjects SET [Custom 8] = ? " & _
                                       "WHERE (ProjectID=" & oleProjectRow.ProjectID & ")"
                                oleCommand = New OleDbCommand(sSQL, _OLEDBConnection)
                                oleCommand.Parameters.Add(New OleDbParameter("@Value", myReturnValue))
                                oleCommand.ExecuteNonQuery()
                            End If
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Project Custom Fields", ex)
        Finally
        End Try
        Return True
    End Function
#End Region

#Region " Function: Updates The Projects Business Fields "
    Private Function pUpdateProjectBusinessName() As Boolean
        ' Local variables
        Dim oleConnectionWasClosed As Boolean

        ' Raise an event to say what we are doing
        RaiseEvent UpdateProgress("Version 3.00: Updating Project Business names...")

        ' Update the BusinessName and BusinessType fields on the Projects table
        Try
            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If
            Dim StmtString As String
            ' Only projects whose Business Name is still null are filled, so values typed in by
            ' hand are kept. Projects with no matching contact1 row are left out of the inner join
            ' and stay unchanged.
            StmtString = "UPDATE tblContacts INNER JOIN tblProjects ON tblContacts.ID = tblProjects.contact1 " & _
                "SET tblProjects.[Business Name] = [tblContacts].[Business], " & _
                "tblProjects.[Business Type] = [tblContacts].[BusinessType] WHERE " & _
                 "(tblProjects.[Business Name] Is Null)"

            Dim oleCommand As OleDbCommand = _
                New OleDbCommand(StmtString, _OLEDBConnection)
            oleCommand.ExecuteNonQuery()
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Global Settings", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Global Settings", ex)
        Finally
            Try
                If oleConnectionWasClosed Then
                    _OLEDBConnection.Close()
                End If
            Catch
            End Try
        End Try
        Return True
    End Function
#End Region

#Region " Function: Create tblTemplates Table "
    Private Function pCreateTemplatesTable() As Boolean
        ' To hold the result
        Dim oleResults As Boolean

        ' Attempt to load our tables
        Try
            ' Make sure we didn't forget to load any tables
            If Not PTPADO.AddTable(_OLEDBConnection, "tblTemplates") Then Return oleResults

            ' Now add the columns
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblTemplates", "ID", _
                                    PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblTemplates", "Description", _
                                    PTPADO.ColumnTypeEnum.TextColumnType, 100, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblTemplates", "FileName", _
                                    PTPADO.ColumnTypeEnum.TextColumnType, 255, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblTemplates", "Type", _
                                    PTPADO.ColumnTypeEnum.IntegerColumnType) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblTemplates", "IsSystemTemplate", _
                                    PTPADO.ColumnTypeEnum.BooleanColumnType) Then Return False

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Create Templates Table", ex)
        End Try
        Return True
    End Function
#End Region

#Region " Function: Create/Update Site Condition Tables "
    Private Function pCreateSiteConditionsTable() As Boolean
        ' To hold the result
        Dim oleResults As Boolean

        ' Attempt to load our tables
        Try
            ' Make sure we didn't forget to load any tables
            If Not PTPADO.AddTable(_OLEDBConnection, "tblSiteCondCategory") Then Return oleResults
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteCondCategory", "CategoryID", _
                                PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteCondCategory", "Category", _
                                PTPADO.ColumnTypeEnum.TextColumnType, 50, True, False) Then Return False
            ' tblSiteCondValues
            If Not PTPADO.AddTable(_OLEDBConnection, "tblSiteCondValues") Then Return oleResults
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteCondValues", "CondValueID", _
                                PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteCondValues", "Condition") Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteCondValues", "ConditionValue", _
                                PTPADO.ColumnTypeEnum.DoubleColumnType) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteCondValues", "CategoryID", _
                                PTPADO.ColumnTypeEnum.IntegerColumnType) Then Return False
            ' tblSiteConditions
            If Not PTPADO.AddTable(_OLEDBConnection, "tblSiteConditions") Then Return oleResults
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteConditions", "ConditionID", _
                                PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteConditions", "ProjectID", _
                                PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteConditions", "CategoryID", _
                                PTPADO.ColumnTypeEnum.IntegerColumnType) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteConditions", "Condition") Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteConditions", "ConditionValue", _
                                PTPADO.ColumnTypeEnum.DoubleColumnType) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblSiteConditions", "ConditionCoverage", _
                                PTPADO.ColumnTypeEnum.DoubleColumnType) Then Return False
            Return True
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Create Site Conditions Table", ex)
        End Try

    End Function
#End Region

#Region " Function: Create/Update tblProjectImageMaps Table "
    Private Function pCreateProjectImageMapTable() As Boolean
        ' To hold the result
        Dim oleResults As Boolean

        ' Attempt to load our tables
        Try
            ' Make sure we didn't forget to load any tables
            If Not PTPADO.AddTable(_OLEDBConnection, "tblProjectImageMaps") Then Return oleResults
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjectImageMaps", "ID", _
                                    PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjectImageMaps", "ProjectID", _
                                    PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjectImageMaps", "MapTypeID", _
                                    PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjectImageMaps", "Notes", _
                                    PTPADO.ColumnTypeEnum.MemoColumnType) Then Return False
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Create Project Image Map Table", ex)
        End Try
        Return True
    End Function
#End Region

#Region " Function: Create New GoloblSettings Table "
    Private Function pCreateGlobalSettingsTable() As Boolean
        ' To hold the result
        Dim oleResults As Boolean

        ' Attempt to load our tables
        Try
            ' Make sure we didn't forget to load any tables
            If Not PTPADO.AddTable(_OLEDBConnection, "GlobalSettings") Then Return oleResults
            If Not PTPADO.AddColumn(_OLEDBConnection, "GlobalSettings", "SettingName", _
                                    PTPADO.ColumnTypeEnum.TextColumnType, 50, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "GlobalSettings", "SettingValue", _
                                    PTPADO.ColumnTypeEnum.TextColumnType, 255, True, False) Then Return False
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Create Global Settings Table", ex)
        End Try

        Return True
    End Function
#End Region

#Region " Function: Create/Update tblGeoPointPix Table "
    Private Function pCreateGeoPointPixTable() As Boolean
        ' To hold the result
        Dim oleResults As Boolean

        ' Attempt to load our tables
        Try
            ' Make sure we didn't forget to load any tables
            If Not PTPADO.AddTable(_OLEDBConnection, "tblGeoPointPix") Then Return oleResults
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblGeoPointPix", "ID", _
                                    PTPADO.ColumnTypeEnum.AutoNumberColumnType, 0, True, True) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblGeoPointPix", "PointID", _
                                    PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblGeoPointPix", "MapTypeID", _
                                    PTPADO.ColumnTypeEnum.IntegerColumnType, 0, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblGeoPointPix", "Notes", _
                                    PTPADO.ColumnTypeEnum.MemoColumnType) Then Return False
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Create GeoPoint Pix Table", ex)
        End Try
        Return True
    End Function
#End Region

#Region " Function: Update tblContractTypes Table "
    ''' <summary>
    ''' Widens Name so the "&lt;/" and "/&gt;" markers added by pUpdateContractTypesName fit, and
    ''' adds the Description column it fills.
    ''' </summary>
    Private Function pUpdateContractTypesTable() As Boolean
        ' Try to make sure we can open the necessary objects
        Try
            ' For 3.00, update the contract types table
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblContractTypes", "Name", _
                                      PTPADO.ColumnTypeEnum.TextColumnType, 100, True, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblContractTypes", "Description") Then Return False

        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Contract Types Table", ex)
        End Try

        Return True
    End Function
#End Region

#Region " Function: Update tblEmployees Table "
    Private Function pUpdateEmployeesTable() As Boolean
        ' Local variables
        Dim oleConnectionWasClosed As Boolean

        ' Create our command object
        Dim oleEmployeesCommand As OleDb.OleDbCommand

        ' Attempt to update the tblEmployees
        Try
            ' Add some new columns
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblEmployees", "Projects", _
                                    PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblEmployees", "EditTemplates", _
                                    PTPADO.ColumnTypeEnum.BooleanColumnType, 0, False, False) Then Return False

            ' Remember the connection state, just in case we need to use it later
            oleConnectionWasClosed = _OLEDBConnection.State = ConnectionState.Closed
            If oleConnectionWasClosed Then
                _OLEDBConnection.Open()
            End If

            ' Projects is granted to anyone who holds any of the six roles. EditTemplates below is
            ' granted to Admin only. Running these statements again gives the same result.
            oleEmployeesCommand = New OleDbCommand("UPDATE tblEmployees SET " & _
                "Projects = True WHERE " & _
                "(([Admin?]=True) OR ([Project Manager?]=True) OR ([Billing?]=True) OR " & _
                "([CreditCard?]=True) OR ([Financial?]=True) OR ([ProjectFinancial?]=True))", _OLEDBConnection)
            oleEmployeesCommand.ExecuteNonQuery()

            oleEmployeesCommand = New OleDbCommand("UPDATE tblEmployees SET " & _
                "EditTemplates = True WHERE " & _
                "([Admin?]=True)", _OLEDBConnection)
            oleEmployeesCommand.ExecuteNonQuery()

        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Employees Table", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Employees Table", ex)
        End Try

        Return True
    End Function
#End Region

#Region " Function: Update tblProjects Table "
    Private Function pUpdateProjectsTable() As Boolean
        Try
            ' Add some new columns
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblProjects", "ROSSentDate", _
                                    PTPADO.ColumnTypeEnum.DateColumnType) Then Return False
            ' Update some columns
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 1", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 2", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 3", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 4", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 5", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 6", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 7", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblProjects", "Custom 8", _
                                    PTPADO.ColumnTypeEnum.TextColumnType) Then Return False
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Projects Table", ex)
        End Try

        Return True
    End Function
#End Region
#Region " Function: Update COntacts Table "
    ''' <summary>
    ''' Turns tblContacts.Notes into a memo column.
    ''' </summary>
    Private Function pUpdateContactsTable() As Boolean
        Try
            ' Change the Notes column
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblContacts", "Notes", _
                                    PTPADO.ColumnTypeEnum.MemoColumnType) Then Return False
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Contacts Table", ex)
        End Try

        Return True
    End Function
#End Region


#Region " Function: Update Invoice Table "
    Private Function pUpdateInvoiceTable() As Boolean
        Try
            ' Add some new columns
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblInvoices", "ReferenceNumber") Then Return False
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147467259
                    ' Is Read only, we'll ignore this error
                Case Else
                    Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Invoice Table", ex)
            End Select
        Catch ex As Exception
            Throw New Exception(ex.Message + Environment.NewLine + "Method: Update Invoice Table", ex)
        End Try

        Return True
    End Function
#End Region

#Region " Function: Execute Update - WE ARE VERSION 3.00 "
    Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Const VERSION As String = "3.00"
        Try
            ' Raise an event to say what we are doing
            RaiseEvent UpdateStart("Version 3.00: Preparing to update...")

            ' Open our connection
            _OLEDBConnection = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))

            ' Raise an event to say what we are doing
            RaiseEvent UpdateProgress("Checking existing database version...")

            ' Make sure we are using the corrcet version (2.77)
            ' Now checking the BACKEND version only
            Dim DatabaseVersion As String = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = DatabaseVersion
            If Not forceUpdate Then
                ' With forceUpdate the version check is skipped and every step runs against
                ' whatever version is present.
                If Not DatabaseVersion.Equals(MINVERSION) Then

                    ' An older backend is brought up to 2.77 first. On success the 3.00 steps
                    ' below then run in the same call.
                    If PTPADO.IsOlderVersion(DatabaseVersion, MINVERSION) Then

                        ' We need to update the previous version before we upgrade to this!
                        _UpdatePrevious = New Update277
                        _UpdatePrevious.BackendDB = _BackendDB
                        _UpdatePrevious.SystemDB = _SystemDB

                        ' The 2.77 upgrade's own version check applies here, because forceUpdate
                        ' is passed as False.
                        If _UpdatePrevious.Execute(False) Then
                            ' We were successful in our update, so continue with this one
                        Else
                            ' The 2.77 failure text is passed on unchanged, so the caller sees why
                            ' the earlier upgrade stopped.
                            _FailedMessage = _UpdatePrevious.FailedMessage
                            RaiseEvent UpdateComplete("Version 2.77: Update failed!!!")
                            Return False
                        End If

                    Else
                        If PTPADO.IsNewerVersion(DatabaseVersion, VERSION) Then
                            RaiseEvent UpdateComplete("Version 3.00: Update already applied.")
                            Return True
                        End If
                    End If
                End If
            End If

            ' Raise an event to say what we are doing
            RaiseEvent UpdateProgress("Version 3.00: Preparing to update...")

            ' Do not change the order of these updates
            If _FailedMessage Is Nothing Then If Not pUpdateTableStructures() Then _FailedMessage = "Unable to update table structures."
            If _FailedMessage Is Nothing Then If Not pUpdateContractTypesName() Then _FailedMessage = "Unable to update the tblContactTypes table."
            If _FailedMessage Is Nothing Then If Not pUpdateBillingStatus() Then _FailedMessage = "Unable to update the PullDownlists table."
            If _FailedMessage Is Nothing Then If Not pUpdateQQSTRValues() Then _FailedMessage = "Unable to update the PullDownlists table."
            If _FailedMessage Is Nothing Then If Not pUpdateCheckLists() Then _FailedMessage = "Unable to update the CheckLists table."
            If _FailedMessage Is Nothing Then If Not pUpdateReports() Then _FailedMessage = "Unable to update the Reports table."
            If _FailedMessage Is Nothing Then If Not pUpdateCreditCardSecurity() Then _FailedMessage = "Unable to update Credit Card Security."
            If _FailedMessage Is Nothing Then If Not pUpdateSiteCondCategories() Then _FailedMessage = "Unable to update Site Condition Categories."
            If _FailedMessage Is Nothing Then If Not pUpdateSiteConditions() Then _FailedMessage = "Unable to update Site Conditions."
            If _FailedMessage Is Nothing Then If Not pCreateDirectoryStructure() Then _FailedMessage = "Unable to update the directory structure."
            ' Must update directory structure before we extract resources
            If _FailedMessage Is Nothing Then If Not pExtractResourceFiles() Then _FailedMessage = "Failed to extract required resource files."
            If _FailedMessage Is Nothing Then If Not pUpdateTemplates() Then _FailedMessage = "Failed to update templates."
            If _FailedMessage Is Nothing Then If Not pUpdateGlobalSettings() Then _FailedMessage = "Failed to update global settings."
            If _FailedMessage Is Nothing Then If Not pUpdateProjectBusinessName() Then _FailedMessage = "Failed to update the projects table."
            If _FailedMessage Is Nothing Then If Not pUpdateProjectCustomFields() Then _FailedMessage = "Failed to update the projects table."

            ' The version is written only after every step has succeeded. A failed run leaves the
            ' old version in place, and the next run repeats all the steps. That is why the steps
            ' check for existing rows before adding them.
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = VERSION

            ' Raise an event to say what we are doing
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateProgress("Version 3.00: Upgrading Templates...")
                ' We need to redo this incase ANOTHER update was done
                BRIROTECRegistry.BackendPath = System.IO.Path.GetDirectoryName(_BackendDB)
            End If
            RaiseEvent UpdateProgress("Version 3.00: Finishing update...")
            Try
                ' Errors on close are ignored so that a finished upgrade is not reported as
                ' failed.
                _OLEDBConnection.Close()
            Catch
            End Try

        Catch ex As Exception
            ' The stack trace is kept because every step rethrows with its method name added, and
            ' this is the only place the failure is recorded.
            _FailedMessage = ex.Message + Environment.NewLine + "Stack: " + ex.StackTrace

        Finally
            RaiseEvent VisibleChange(True)
            If Not IsNothing(_OLEDBConnection) Then
                If _OLEDBConnection.State = ConnectionState.Closed Then
                    _OLEDBConnection.Close()
                End If
                ' The connection is disposed whether or not the update succeeded.
                _OLEDBConnection.Dispose()
                _OLEDBConnection = Nothing
            End If

            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 3.00: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 3.00 Update failed!!!")
            End If
        End Try

        ' Return our findings
        Return _FailedMessage Is Nothing

    End Function
#End Region

#Region " Update Prvious Events "
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateProgress, _UpdatePrevious.UpdateStart, _UpdatePrevious.UpdateComplete
        RaiseEvent UpdateProgress(StatusText)
    End Sub
#End Region

End Class
#End Region
