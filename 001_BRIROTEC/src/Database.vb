''' <summary>
''' Provides the program's access to a Jet (Access) database and to XML lists kept in a MidaRix
''' Support folder beside it. Shared functions build a Jet OLE DB connection string and open a new
''' OleDbConnection for each call. They return typed DatabaseDataset tables of projects, contacts,
''' invoices and templates, while the instance functions turn an ID passed as text into formatted
''' text or currency. EditDatabaseField and EditDatabaseSection show a dialog, then pass the row to
''' private helpers that re-read the XML list from disk, change it and write the whole file back.
''' Most methods catch every exception, show it through pHandleError and fall through to the return
''' type's default value (Nothing, False, zero or DialogResult.None), so callers get no exception.
''' </summary>
Friend Class Database
    Implements IDisposable

    ' ** CONSTANTS ** '
    Public Const REGISTRYPATH_VBA As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"
    Public Const REGISTRYPATH_BRIROTEC As String = "SOFTWARE\Dalnotix\BRIROTEC"

    ' ** DISPOSE ** '
    Private disposedValue As Boolean = False        ' To detect redundant calls

#Region "Error Handling"
    ''' <summary>
    ''' Shared error sink used by both shared and instance members. It shows the exception message
    ''' and stack trace in a modal OK box, then calls DoEvents so pending window messages, such as
    ''' repaints of forms behind the box, are handled before the caller goes on to return its
    ''' default value.
    ''' </summary>
    Private Shared Sub pHandleError(ByVal ex As Exception) 'FOR V3
        'Formats a standard error for this class and displays it to the user
        Dim errmsg As New Text.StringBuilder
        errmsg.Append("Error: " & ex.Message & Environment.NewLine)
        errmsg.Append("Stack: " & ex.StackTrace)

        MessageBox.Show(errmsg.ToString, "Program Error", MessageBoxButtons.OK, _
            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Application.DoEvents()
    End Sub
#End Region

#Region "Template Administration"

    ''' <summary>
    ''' Writes a single template row to its own XML file in the same TemplateList shape that
    ''' ImportDatabaseTemplate reads back. The row is copied into a fresh DatabaseDataset so that no
    ''' other rows are written, and a null row writes nothing.
    ''' </summary>
    Private Shared Sub pSaveTemplateXMLInfo(ByVal row As DatabaseDataset.TemplateListRow, ByVal fileName As String)
        Try
            If IsNothing(row) Then Exit Sub
            Dim [set] As New DatabaseDataset
            [set].TemplateList.AddTemplateListRow(row.ID, row.Type, row.Filename, row.Description)
            ' Any file already at fileName is deleted first, so the new XML replaces it.
            If IO.File.Exists(fileName) Then IO.File.Delete(fileName)
            [set].WriteXml(fileName)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

#Region "Database Fields Administration"

    ''' <summary>
    ''' Called by GetDatabaseFieldsList only when DatabaseFields.xml is not found, just before that
    ''' file is read.
    ''' </summary>
    Private Shared Sub pCreateDatabaseFieldList(ByVal filePath As String)
        MsgBox("Create Databasefieldlist.xml")
    End Sub

    Private Shared Sub pCreateDatabaseSectionList(ByVal filePath As String)
        MsgBox("Create Databasesectionfieldlist.xml")
    End Sub

    ''' <summary>
    ''' Appends a field row to DatabaseFields.xml under databasePath\MidaRix Support, where
    ''' databasePath is a folder and not the database file. The list is re-read from disk rather
    ''' than taken from the caller, so the row passed in may belong to any table or be detached.
    ''' </summary>
    Private Shared Sub pAddDatabaseField(ByVal databasePath As String, ByVal row As DatabaseDataset.DatabaseFieldsRow)
        Dim [set] As New DatabaseDataset
        Dim filePath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        filePath = IO.Path.Combine(filePath, "DatabaseFields.xml")
        Try
            ' GetDatabaseFieldsList also merges CustomDatabaseFields.xml, so the file written
            ' below holds those custom rows as well as the standard ones.
            [set].Merge(GetDatabaseFieldsList(databasePath))
            [set].DatabaseFields.AddDatabaseFieldsRow(row.Category, row.FieldKey, row.FieldCaption, row.SQLStatement, row.IsMulti, row.IsCalculated)
            [set].WriteXml(filePath)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row whose FieldKey matches the given row's key. Only the key is used from the
    ''' given row, and when no row matches, the file is not rewritten.
    ''' </summary>
    Private Shared Sub pDeleteDatabaseField(ByVal databasePath As String, ByVal row As DatabaseDataset.DatabaseFieldsRow)
        Dim [set] As New DatabaseDataset
        Dim filePath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        filePath = IO.Path.Combine(filePath, "DatabaseFields.xml")
        Try
            [set].Merge(GetDatabaseFieldsList(databasePath))
            Dim editRow As DatabaseDataset.DatabaseFieldsRow
            editRow = [set].DatabaseFields.FindByFieldKey(row.FieldKey)
            If Not IsNothing(editRow) Then
                [set].DatabaseFields.RemoveDatabaseFieldsRow(editRow)
                [set].DatabaseFields.AcceptChanges()
                [set].WriteXml(filePath)
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the caption, category and SQL of the given row onto the stored row with the same
    ''' FieldKey. FieldKey, IsMulti and IsCalculated keep their stored values.
    ''' </summary>
    Private Shared Sub pUpdateDatabaseField(ByVal databasePath As String, ByVal row As DatabaseDataset.DatabaseFieldsRow)
        Dim [set] As New DatabaseDataset
        Dim filePath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        filePath = IO.Path.Combine(filePath, "DatabaseFields.xml")
        Try
            [set].Merge(GetDatabaseFieldsList(databasePath))
            Dim editRow As DatabaseDataset.DatabaseFieldsRow
            editRow = [set].DatabaseFields.FindByFieldKey(row.FieldKey)
            ' An unknown key is treated as an add. pAddDatabaseField re-reads the list itself, so
            ' the set loaded here is simply discarded.
            If IsNothing(editRow) Then
                pAddDatabaseField(databasePath, row)
            Else
                editRow.FieldCaption = row.FieldCaption
                editRow.Category = row.Category
                editRow.SQLStatement = row.SQLStatement
                editRow.AcceptChanges()
                [set].DatabaseFields.AcceptChanges()
                [set].WriteXml(filePath)
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

#Region "Database Sections Administration"

    ''' <summary>
    ''' Rewrites the caption and category of the section with the same SectionKey in
    ''' DatabaseSections.xml, then overwrites that section's data file with saveData. An unknown key
    ''' is passed on to pAddDatabaseSection.
    ''' </summary>
    Private Shared Sub pUpdateDatabaseSection(ByVal databasePath As String, ByVal row As DatabaseDataset.DatabaseSectionsRow, ByVal saveData() As Byte)
        Dim [set] As New DatabaseDataset
        Dim filePath As String
        Dim sectionPath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        ' The data file name comes from the caller's row.SectionFile, not from the stored row, so
        ' the caller must pass a row loaded from the list.
        sectionPath = IO.Path.Combine(filePath, "Sections\" & row.SectionFile)
        filePath = IO.Path.Combine(filePath, "DatabaseSections.xml")
        Try
            [set].Merge(GetDatabaseSectionsList(databasePath))
            Dim editRow As DatabaseDataset.DatabaseSectionsRow
            editRow = [set].DatabaseSections.FindBySectionKey(row.SectionKey)
            If IsNothing(editRow) Then
                pAddDatabaseSection(databasePath, row, saveData)
            Else
                editRow.SectionCaption = row.SectionCaption
                editRow.Category = row.Category
                editRow.AcceptChanges()
                [set].DatabaseSections.AcceptChanges()
                [set].WriteXml(filePath)
                ' FileMode.Create truncates an existing file, so the new bytes fully replace the
                ' old content, even when the new data is shorter.
                Dim writer As New System.IO.FileStream(sectionPath, IO.FileMode.Create)
                Dim n As Integer
                For n = 0 To saveData.Length - 1
                    writer.WriteByte(saveData(n))
                Next
                writer.Close()
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a section row to DatabaseSections.xml and writes its data to
    ''' Sections\&lt;SectionKey&gt;.pts. The XML list is written before the data file is created.
    ''' </summary>
    Private Shared Sub pAddDatabaseSection(ByVal databasePath As String, ByVal row As DatabaseDataset.DatabaseSectionsRow, ByVal saveData() As Byte)
        Dim [set] As New DatabaseDataset
        Dim filePath As String
        Dim sectionPath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        sectionPath = IO.Path.Combine(filePath, "Sections\" & row.SectionKey & ".pts")
        filePath = IO.Path.Combine(filePath, "DatabaseSections.xml")
        ' The file name is set on the caller's row before the row is copied into the set. For
        ' SectionKey "Intro" the name becomes "Intro.pts".
        row.SectionFile = IO.Path.GetFileName(sectionPath)
        Try
            [set].Merge(GetDatabaseSectionsList(databasePath))
            [set].DatabaseSections.AddDatabaseSectionsRow(row.Category, row.SectionKey, row.SectionCaption, row.SectionFile)
            [set].WriteXml(filePath)
            ' CreateNew throws if a file with this key's name already exists, and the error then
            ' goes to pHandleError.
            Dim writer As New System.IO.FileStream(sectionPath, IO.FileMode.CreateNew)
            Dim n As Integer
            For n = 0 To saveData.Length - 1
                writer.WriteByte(saveData(n))
            Next
            writer.Close()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the section's data file and then removes its row from DatabaseSections.xml. When the
    ''' key is not found, neither the file nor the list is changed.
    ''' </summary>
    Private Shared Sub pDeleteDatabaseSection(ByVal databasePath As String, ByVal row As DatabaseDataset.DatabaseSectionsRow)
        Dim [set] As New DatabaseDataset
        Dim filePath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        filePath = IO.Path.Combine(filePath, "DatabaseSections.xml")
        Try
            [set].Merge(GetDatabaseSectionsList(databasePath))
            Dim editRow As DatabaseDataset.DatabaseSectionsRow
            editRow = [set].DatabaseSections.FindBySectionKey(row.SectionKey)
            If Not IsNothing(editRow) Then
                ' File.Delete does not throw when the file is missing, so a row whose data file is
                ' already gone is still removed.
                IO.File.Delete(IO.Path.Combine(databasePath, "MidaRix Support\Sections\" & editRow.SectionFile))
                [set].DatabaseSections.RemoveDatabaseSectionsRow(editRow)
                [set].DatabaseSections.AcceptChanges()
                [set].WriteXml(filePath)
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

#Region "External Calls"

    ''' <summary>
    ''' Builds the text for one invoice. The first line is "Description: $amount", using the
    ''' invoice's billed total, which is the sum of the four billed columns. A line "date: $amount"
    ''' follows for each other unpaid, invoiced debit invoice of the same project. It returns an
    ''' empty string when the invoice ID is not found.
    ''' </summary>
    Public Function GetInvoiceDetails(ByVal databasePath As String, ByVal parameters() As String) As String
        Dim sbInvoice As New Text.StringBuilder
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            ' CLng turns parameters(0) into a number before it is put into the SQL, so text that
            ' is not numeric throws and is reported instead of being sent to the database. For
            ' example, "17" becomes 17.
            Dim sql As String = "SELECT InvoiceID, [Project ID], Description, InvoiceDate, [Contract Lump/Sum Billed]+[Contract Hourly Billed]+[Extra Lump/Sum Billed]+[Extra Hourly Billed] AS SumofBilled " & _
                                "FROM tblInvoices WHERE (InvoiceID=" & CLng(parameters(0)) & ")"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim unpaidDebits As Boolean
            Dim unpaidDebitsList As String = Nothing
            Dim unpaidDebitsSum As Single
            Dim [set] As New DataSet, row As DataRow
            Dim unpaidRow As DataRow
            Dim tbl As New DataTable("Invoice")
            [set].Tables.Add(tbl)
            da.Fill([set].Tables("Invoice"))
            da.Dispose()
            If [set].Tables("Invoice").Rows.Count = 0 Then Return String.Empty
            row = [set].Tables("Invoice").Rows(0)
            ' Format with "$##,##0.00" gives, for example, 1234.5 as "$1,234.50".
            sbInvoice.Append(row("Description") & ": " & Format((row("SumOfBilled")), "$##,##0.00") & Environment.NewLine)
            '*** GET UNPAID INVOICES, IF ANY ***'
            sql = "SELECT InvoiceID, InvoiceDate, [31] AS OriginalInvoiceDate, [Contract Lump/Sum Billed]+[Contract Hourly Billed]+[Extra Lump/Sum Billed]+[Extra Hourly Billed] AS SumofBilled, [Contract Lump/Sum Paid]+[Contract Hourly Paid]+[Extra Lump/Sum Paid]+[Extra Hourly Paid] AS SumofPaid " & _
                  "FROM tblInvoices " & _
                  "WHERE (([Project ID]=" & row("Project ID") & ") AND (InvoiceID<>" & row("InvoiceID") & ") AND ([Paid?]=False) AND ([Type]='Debit') AND ([Invoiced?]=True) AND ([21]<>7) AND ([21]<>1) AND ([21]<>8))"
            tbl = New DataTable
            [set].Tables.Add("UnpaidInvoices")
            da = New OleDb.OleDbDataAdapter(sql, conn)
            da.Fill([set].Tables("UnpaidInvoices"))
            ' Each unpaid row adds one line. The list is appended below only when at least one
            ' such row exists.
            For Each unpaidRow In [set].Tables("UnpaidInvoices").Rows
                unpaidDebits = True
                unpaidDebitsList &= unpaidRow("InvoiceDate") & ": " & Format((unpaidRow("SumOfBilled")), "$##,##0.00") & Environment.NewLine
                unpaidDebitsSum += unpaidRow("SumOfBilled")
            Next
            If unpaidDebits Then sbInvoice.Append(unpaidDebitsList)
            Return sbInvoice.ToString
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns this invoice's billed total plus the billed totals of the project's other unpaid,
    ''' invoiced debit invoices, using the same filters as GetInvoiceDetails, formatted as currency.
    ''' </summary>
    Public Function GetInvoiceAmountDue(ByVal databasePath As String, ByVal parameters() As String) As String
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            Dim sql As String = "SELECT [InvoiceID], [Project ID], [Contract Lump/Sum Billed]+[Contract Hourly Billed]+[Extra Lump/Sum Billed]+[Extra Hourly Billed] AS SumofBilled " & _
                                "FROM tblInvoices WHERE (InvoiceID=" & CLng(parameters(0)) & ")"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim unpaidDebitsSum As Single
            Dim [set] As New DataSet, row As DataRow
            Dim unpaidRow As DataRow
            Dim tbl As New DataTable("Invoice")
            [set].Tables.Add(tbl)
            da.Fill([set].Tables("Invoice"))
            da.Dispose()
            If [set].Tables("Invoice").Rows.Count = 0 Then Return String.Empty
            row = [set].Tables("Invoice").Rows(0)
            ' The running total starts from this invoice's own billed amount, which is held as a
            ' Single.
            unpaidDebitsSum = row("SumOfBilled")
            '*** GET UNPAID INVOICES, IF ANY ***'
            sql = "SELECT [Contract Lump/Sum Billed]+[Contract Hourly Billed]+[Extra Lump/Sum Billed]+[Extra Hourly Billed] AS SumofBilled, [Contract Lump/Sum Paid]+[Contract Hourly Paid]+[Extra Lump/Sum Paid]+[Extra Hourly Paid] AS SumofPaid " & _
                  "FROM tblInvoices " & _
                  "WHERE (([Project ID]=" & row("Project ID") & ") AND (InvoiceID<>" & row("InvoiceID") & ") AND ([Paid?]=False) AND ([Type]='Debit') AND ([Invoiced?]=True) AND ([21]<>7) AND ([21]<>8 AND [21]<>1))"
            tbl = New DataTable
            [set].Tables.Add("UnpaidInvoices")
            da = New OleDb.OleDbDataAdapter(sql, conn)
            da.Fill([set].Tables("UnpaidInvoices"))
            For Each unpaidRow In [set].Tables("UnpaidInvoices").Rows
                unpaidDebitsSum += unpaidRow("SumOfBilled")
            Next
            ' For example, 100 plus unpaid invoices of 50 and 25.5 returns "$175.50".
            Return Format(unpaidDebitsSum, "$###,##0.00")
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' parameters(0) is a project ID here. The result is the project price (0 when null), plus the
    ''' expense Total, plus the time-billed amount, formatted as currency.
    ''' </summary>
    Public Function GetInvoiceContractAmount(ByVal databasePath As String, ByVal parameters() As String) As String
        Dim conn As OleDb.OleDbConnection
        Try
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            Dim sql As String = "SELECT IIF([Price] IS NULL, 0, [Price]) FROM [tblProjects] WHERE ([ProjectID]=" & CLng(parameters(0)) & ")"
            Dim cmd As New OleDb.OleDbCommand(sql, conn)
            Dim contractTotal As Single
            ' ExecuteScalar returns the first column of the first row only, and the same holds for
            ' the two later queries.
            contractTotal = cmd.ExecuteScalar
            sql = "SELECT [Total] FROM [tblExpenses] WHERE ([ProjectID]=" & CLng(parameters(0)) & ")"
            cmd = New OleDb.OleDbCommand(sql, conn)
            contractTotal += cmd.ExecuteScalar
            ' For a verified time row, [Adjusted] is multiplied by [51] when [Type of Work ID] is
            ' 2 or 4, and 0 is added otherwise. For example, Adjusted 3 and [51] of 100 with type
            ' 2 gives 300.
            sql = "SELECT IIF([Type of Work ID]=2,[Adjusted]*[51],0) + IIf([Type of Work ID]=4,[Adjusted]*[51],0) FROM [tblTimeBilled] WHERE ([Project ID]=" & CLng(parameters(0)) & ") AND ([Verified]=True)"
            cmd = New OleDb.OleDbCommand(sql, conn)
            contractTotal += cmd.ExecuteScalar
            Return Format(contractTotal, "$###,##0.00")
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the first parameter unchanged. An empty array throws, is reported, and the function
    ''' returns Nothing.
    ''' </summary>
    Public Function GetEnvelopeMailingAddress(ByVal databasePath As String, ByVal parameters() As String) As String
        Try
            Return parameters(0)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Reads the BackEndPath folder from HKCU under REGISTRYPATH_VBA and appends "Backend.mdb".
    ''' CreateSubKey creates the key if it is absent.
    ''' </summary>
    Public Shared Property BackendPath() As String
        Get
            Try
                ' If the value is missing, GetValue returns Nothing and ToString throws, so the
                ' Catch returns AppPath\Data instead. That fallback has no file name appended.
                Return IO.Path.Combine(Microsoft.Win32.Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).GetValue("BackEndPath").ToString, "Backend.mdb")
            Catch
                Return IO.Path.Combine(Common.AppPath, "Data")
            End Try
        End Get
        Set(ByVal Value As String)
            ' Stores Value as given. The getter appends Backend.mdb, so a folder is expected here:
            ' setting "D:\PTP" later reads back "D:\PTP\Backend.mdb".
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).SetValue("BackEndPath", Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the LastUser value from the same registry key. It returns 0 when the value is missing
    ''' or the read fails.
    ''' </summary>
    Public Shared ReadOnly Property EmployeeID() As Integer
        Get
            Try
                Return Microsoft.Win32.Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).GetValue("LastUser", 0)
            Catch
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Checks the current registry user against the database at BackendPath.
    ''' </summary>
    Public Shared ReadOnly Property IsTemplateAdmin() As Boolean
        Get
            Return IsTemplateAdmin(BackendPath, EmployeeID)
        End Get
    End Property

    ''' <summary>
    ''' True when tblEmployees has a row with this EmployeeID and EditTemplates set. A failed query
    ''' is reported and returns False.
    ''' </summary>
    Public Shared ReadOnly Property IsTemplateAdmin(ByVal databasePath As String, ByVal employeeID As Integer) As Boolean
        Get
            Dim conn As OleDb.OleDbConnection
            Try
                Dim sql As String = "SELECT COUNT(EmployeeID) FROM tblEmployees WHERE (EmployeeID=" & employeeID.ToString & ") AND ([EditTemplates]=True)"
                conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
                conn.Open()
                Dim cmd As New OleDb.OleDbCommand(sql, conn)
                ' COUNT is compared with zero, so duplicate employee rows still give True.
                Return cmd.ExecuteScalar > 0
            Catch ex As Exception
                pHandleError(ex)
            Finally
                If conn.State <> ConnectionState.Closed Then
                    conn.Close()
                    conn.Dispose()
                End If
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Checks the current registry user against the database at BackendPath.
    ''' </summary>
    Public Shared ReadOnly Property IsAdministrator() As Boolean
        Get
            Return IsAdministrator(BackendPath, EmployeeID)
        End Get
    End Property

    ''' <summary>
    ''' True when tblEmployees has a row with this EmployeeID and [Admin?] set. A failed query is
    ''' reported and returns False.
    ''' </summary>
    Public Shared ReadOnly Property IsAdministrator(ByVal databasePath As String, ByVal employeeID As Integer) As Boolean
        Get
            Dim conn As OleDb.OleDbConnection
            Try
                Dim sql As String = "SELECT COUNT(EmployeeID) FROM tblEmployees WHERE (EmployeeID=" & employeeID.ToString & ") AND ([Admin?]=True)"
                conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
                conn.Open()
                Dim cmd As New OleDb.OleDbCommand(sql, conn)
                Return cmd.ExecuteScalar > 0
            Catch ex As Exception
                pHandleError(ex)
            Finally
                If conn.State <> ConnectionState.Closed Then
                    conn.Close()
                    conn.Dispose()
                End If
            End Try
        End Get
    End Property

#Region "Database Properties"

    ''' <summary>
    ''' Builds the Jet 4.0 OLE DB connection string used by every query here. databasePath must be
    ''' the .mdb file itself, not its folder.
    ''' </summary>
    Public Shared Function ConnectionString(ByVal databasePath As String) As String
        Try
            Dim builder As New Text.StringBuilder
            builder.Append("Provider=Microsoft.Jet.OLEDB.4.0;")
            builder.Append("Data Source=" & databasePath & ";")
            ' Share Deny None lets other processes keep the same database open while this
            ' connection reads or writes.
            builder.Append("Mode=ReadWrite|Share Deny None;")
            builder.Append("Persist Security Info=False;")
            builder.Append("Jet OLEDB:Database Password=;")
            ' Security goes through the workgroup file "Project Tracker Pro.mdw" in the
            ' application folder, opened as the SysAdmin user.
            builder.Append("Jet OLEDB:System database=" & IO.Path.Combine(Common.AppPath, "Project Tracker Pro.mdw") & ";")
            builder.Append("User ID=SysAdmin;")
            builder.Append("Password=<password>;")
            builder.Append("Jet OLEDB:Engine Type=5")
            Return builder.ToString
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    Public Shared Function GetCurrentDatabase() As String
    End Function

    ''' <summary>
    ''' Reads AppPath\Databases.xml and copies each listed database into a typed Databases table.
    ''' The last column of every copied row is set to False.
    ''' </summary>
    Public Shared Function GetDatabaseList() As DatabaseDataset.DatabasesDataTable
        Try
            Dim [set] As New DataSet
            Dim dbSet As New DatabaseDataset
            [set].ReadXml(IO.Path.Combine(Common.AppPath, "Databases.xml"))
            Dim row As DataRow
            For Each row In [set].Tables("Databases").Rows
                ' Entries whose Path no longer exists on disk are left out of the returned table.
                If IO.File.Exists(row("Path")) Then
                    dbSet.Databases.AddDatabasesRow(row("Index"), row("Caption"), row("Path"), row("Selected"), False)
                End If
            Next
            Return dbSet.Databases
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

#End Region

#Region "Project List Detail"

    ''' <summary>
    ''' Lists projects as SystemID plus a display name. The display name is the project name, or
    ''' "Last, First" of the main contact when the project has no name. The result is sorted by that
    ''' name, then by ID.
    ''' </summary>
    Public Shared Function GetProjectList(ByVal databasePath As String) As DatabaseDataset.ProjectListDataTable
        '*** GET LIST OF PROJECTS, IF ANY ***'
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            Dim sql As String
            ' The INNER JOIN on contact1 means a project with no matching contact row is not
            ' listed.
            sql = "SELECT tblProjects.ProjectID AS SystemID, IIF(IsNull(tblProjects.[Project Name]), tblContacts.[Last Name] + ', ' + tblContacts.[First Name], tblProjects.[Project Name]) AS ProjectID " & _
                "FROM (tblProjects INNER JOIN tblContacts ON tblProjects.contact1 = tblContacts.ID) " & _
                "ORDER BY IIF(IsNull(tblProjects.[Project Name]), tblContacts.[Last Name] + ' ,  ' + tblContacts.[First Name], tblProjects.[Project Name]), tblProjects.ProjectID"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim [set] As New DatabaseDataset
            da.Fill([set].ProjectList)
            Return [set].ProjectList
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

#End Region

#Region "Contact List Detail"

    ''' <summary>
    ''' Same as the filtered overload with 0, which lists every contact.
    ''' </summary>
    Public Shared Function GetContactList(ByVal databasePath As String) As DatabaseDataset.ContactListDataTable
        Try
            Return GetContactList(databasePath, 0)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    Public Shared Function GetContactList(ByVal databasePath As String, ByVal filteredProjectID As Integer) As DatabaseDataset.ContactListDataTable
        '*** GET LIST OF CONTACTS, IF ANY ***'
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            Dim sql As String
            ' A project ID of 0 means no filter. Any other value lists only contacts joined to
            ' that project through Table4, where [22] holds the contact ID and [21] the project
            ' ID.
            If filteredProjectID = 0 Then
                sql = "SELECT ID, [Last Name] + ', ' + [First Name] AS FullName FROM tblContacts ORDER BY [Last Name], [First Name]"
            Else
                sql = "SELECT tblContacts.[ID], tblContacts.[Last Name] + ', ' + [First Name] AS FullName " & _
                    "FROM tblContacts INNER JOIN Table4 ON tblContacts.[ID] = Table4.[22] " & _
                    "WHERE (Table4.[21] = " & filteredProjectID & ") " & _
                    "ORDER BY [Last Name], [First Name]"
            End If
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim [set] As New DatabaseDataset
            da.Fill([set].ContactList)
            Return [set].ContactList
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

#End Region

#Region "Invoice List Detail"

    ''' <summary>
    ''' Same as the filtered overload with 0, which lists every invoice.
    ''' </summary>
    Public Shared Function GetInvoiceList(ByVal databasePath As String) As DatabaseDataset.InvoiceListDataTable
        Try
            Return GetInvoiceList(databasePath, 0)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Lists InvoiceID and project ID ordered by InvoiceID. A project ID of 0 means all invoices.
    ''' </summary>
    Public Shared Function GetInvoiceList(ByVal databasePath As String, ByVal filteredProjectID As Integer) As DatabaseDataset.InvoiceListDataTable
        '*** GET LIST OF INVOICES, IF ANY ***'
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            Dim sql As String
            If filteredProjectID = 0 Then
                sql = "SELECT InvoiceID, [Project ID] FROM tblInvoices ORDER BY InvoiceID"
            Else
                sql = "SELECT InvoiceID, [Project ID] FROM tblInvoices WHERE ([Project ID] = " & filteredProjectID & ") ORDER BY InvoiceID"
            End If
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim [set] As New DatabaseDataset
            da.Fill([set].InvoiceList)
            Return [set].InvoiceList
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

#End Region

#Region "Database Fields Detail"

    ''' <summary>
    ''' databasePath is the folder that contains MidaRix Support, not the database file. A null path
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function GetDatabaseFieldsList(ByVal databasePath As String) As DatabaseDataset.DatabaseFieldsDataTable
        If IsNothing(databasePath) Then Return Nothing
        Dim supportPath As String
        Dim filePath As String
        supportPath = IO.Path.Combine(databasePath, "MidaRix Support")
        Try
            Dim [set] As New DatabaseDataset
            filePath = IO.Path.Combine(supportPath, "DatabaseFields.xml")
            ' When DatabaseFields.xml does not exist, pCreateDatabaseFieldList is called before
            ' the read below.
            If Not IO.File.Exists(filePath) Then pCreateDatabaseFieldList(filePath)
            [set].ReadXml(filePath)
            ' The optional custom file is merged over the standard list. Rows whose primary key
            ' matches take the custom file's values, and new keys are added.
            filePath = IO.Path.Combine(supportPath, "CustomDatabaseFields.xml")
            If IO.File.Exists(filePath) Then
                Dim cset As New DataSet
                cset.ReadXml(filePath)
                [set].Merge(cset)
            End If
            Return [set].DatabaseFields
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads DatabaseSections.xml from databasePath\MidaRix Support, where databasePath is a
    ''' folder. A null path returns Nothing.
    ''' </summary>
    Public Shared Function GetDatabaseSectionsList(ByVal databasePath As String) As DatabaseDataset.DatabaseSectionsDataTable
        If IsNothing(databasePath) Then Return Nothing
        Dim filePath As String
        filePath = IO.Path.Combine(databasePath, "MidaRix Support")
        Try
            Dim [set] As New DatabaseDataset
            filePath = IO.Path.Combine(filePath, "DatabaseSections.xml")
            If Not IO.File.Exists(filePath) Then pCreateDatabaseSectionList(filePath)
            [set].ReadXml(filePath)
            Return [set].DatabaseSections
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds, in memory, the three parameter tokens that field SQL may contain. Only the SystemID
    ''' and InvoiceID tokens are replaced by ReplaceParameters.
    ''' </summary>
    Public Shared Function GetDatabaseParameterList() As DatabaseDataset.DatabaseParametersDataTable
        Try
            Dim [set] As New DatabaseDataset
            Dim row As DatabaseDataset.DatabaseParametersRow

            row = [set].DatabaseParameters.NewDatabaseParametersRow
            row.ParameterKey = "@param_SelectedProjectSystemID"
            row.ParameterCaption = "Selected Project SystemID"
            row.ParameterTable = "tblProjects"
            row.ParameterField = "ProjectID"
            row.ParameterSQLStatement = "@param_SelectedProjectSystemID"
            [set].DatabaseParameters.AddDatabaseParametersRow(row)

            row = [set].DatabaseParameters.NewDatabaseParametersRow
            row.ParameterKey = "@param_SelectedProjectClientID"
            row.ParameterCaption = "Selected Project ClientID"
            row.ParameterTable = "tblProjects"
            row.ParameterField = "contact1"
            ' The ClientID token maps to a subquery that itself contains the SystemID token. With
            ' project 42, after replacement it reads "(SELECT [Contact1] FROM [tblProjects] WHERE
            ' ([ProjectID]=42))".
            row.ParameterSQLStatement = "(SELECT [Contact1] FROM [tblProjects] WHERE ([ProjectID]=@param_SelectedProjectSystemID))"
            [set].DatabaseParameters.AddDatabaseParametersRow(row)

            row = [set].DatabaseParameters.NewDatabaseParametersRow
            row.ParameterKey = "@param_SelectedInvoiceID"
            row.ParameterCaption = "Selected InvoiceID"
            row.ParameterTable = "tblInvoices"
            row.ParameterField = "InvoiceID"
            row.ParameterSQLStatement = "@param_SelectedInvoiceID"
            [set].DatabaseParameters.AddDatabaseParametersRow(row)

            Return [set].DatabaseParameters

        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds a field when fieldKey is null or empty; otherwise it edits the field with that key. OK
    ''' saves the field and returns its key, No deletes it, and any other result changes nothing and
    ''' returns an empty string. databasePath is the database file, and the field lists live in its
    ''' folder.
    ''' </summary>
    Public Shared Function EditDatabaseField(ByVal Owner As IWin32Window, ByVal fieldKey As String, ByVal databasePath As String, ByVal projectSystemID As Integer, ByVal contactID As Integer, ByVal invoiceID As Integer) As String
        Dim dlg As New DatabaseFieldDialog
        Dim [set] As New DatabaseDataset
        Dim row As DatabaseDataset.DatabaseFieldsRow

        If IsNothing(fieldKey) Then fieldKey = String.Empty

        Try
            ' The list is needed only to find an existing row. The add branch builds a new
            ' detached row from it.
            [set].Merge(GetDatabaseFieldsList(IO.Path.GetDirectoryName(databasePath)))

            If fieldKey.Length = 0 Then
                '*** ADD NEW FIELD ***'
                Select Case dlg.ShowDialog(Owner, databasePath, projectSystemID, contactID, invoiceID)
                    Case DialogResult.OK
                        ' NewDatabaseFieldsRow does not add the row to the table.
                        ' pAddDatabaseField re-reads the file and appends a copy of it.
                        row = [set].DatabaseFields.NewDatabaseFieldsRow
                        row.FieldKey = dlg.FieldKey
                        row.FieldCaption = dlg.FieldCaption
                        row.Category = dlg.FieldCategory
                        row.SQLStatement = dlg.SQLStatement
                        row.IsMulti = False
                        row.IsCalculated = False

                        pAddDatabaseField(IO.Path.GetDirectoryName(databasePath), row)
                        Return dlg.FieldKey
                    Case Else
                        Return String.Empty
                End Select
            Else
                '*** MODIFY EXISTING FIELD ***'
                row = [set].DatabaseFields.FindByFieldKey(fieldKey)
                dlg.FieldKey = fieldKey
                dlg.FieldCaption = row.FieldCaption
                dlg.FieldCategory = row.Category
                dlg.SQLStatement = row.SQLStatement
                ' The row is changed in this local set only. pUpdateDatabaseField re-reads the
                ' file and copies the caption, category and SQL onto the stored row.
                Select Case dlg.ShowDialog(Owner, databasePath, projectSystemID, contactID, invoiceID)
                    Case DialogResult.OK
                        row.FieldCaption = dlg.FieldCaption
                        row.Category = dlg.FieldCategory
                        row.SQLStatement = dlg.SQLStatement

                        pUpdateDatabaseField(IO.Path.GetDirectoryName(databasePath), row)
                        Return dlg.FieldKey
                    Case DialogResult.No
                        pDeleteDatabaseField(IO.Path.GetDirectoryName(databasePath), row)
                        Return String.Empty
                    Case Else
                        Return String.Empty
                End Select
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    Public Shared Function EditDatabaseSection(ByVal Owner As IWin32Window, ByVal sectionKey As String, ByVal databasePath As String, ByVal projectSystemID As Integer, ByVal contactID As Integer, ByVal invoiceID As Integer) As String
        Dim dlg As New DatabaseSectionDialog
        Dim [set] As New DatabaseDataset
        Dim row As DatabaseDataset.DatabaseSectionsRow

        If IsNothing(sectionKey) Then sectionKey = String.Empty

        Try
            If sectionKey.Length = 0 Then
                '*** ADD NEW SECTION ***'
                dlg.SectionCategory = "Custom Sections"
                ' New sections start in the "Custom Sections" category. No list is loaded here,
                ' because pAddDatabaseSection reads it and names the data file.
                If dlg.ShowDialog(Owner, databasePath, projectSystemID, contactID, invoiceID) = DialogResult.OK Then
                    row = [set].DatabaseSections.NewDatabaseSectionsRow
                    row.SectionKey = dlg.SectionKey
                    row.SectionCaption = dlg.SectionCaption
                    row.Category = dlg.SectionCategory

                    Dim saveData() As Byte = dlg.SectionData

                    pAddDatabaseSection(IO.Path.GetDirectoryName(databasePath), row, saveData)
                    Return dlg.SectionKey
                Else
                    Return String.Empty
                End If
            Else
                ' The section list is loaded only for edits, where the existing row and its data
                ' file are needed.
                [set].Merge(GetDatabaseSectionsList(IO.Path.GetDirectoryName(databasePath)))
                '*** MODIFY EXISTING SECTION ***'
                row = [set].DatabaseSections.FindBySectionKey(sectionKey)
                dlg.SectionKey = sectionKey

                dlg.SectionCaption = row.SectionCaption
                dlg.SectionCategory = row.Category

                ' databasePath here is the database file; its folder holds MidaRix Support. The
                ' whole section file is loaded into the dialog.
                Dim reader As New System.IO.FileStream(IO.Path.Combine(IO.Path.GetDirectoryName(databasePath), "MidaRix Support\Sections\" & row.SectionFile), IO.FileMode.Open)

                ' A VB array bound is the highest index, so Length - 1 gives exactly Length bytes.
                ' For example, a 10-byte file gives indexes 0 to 9.
                Dim saveData(CInt(reader.Length - 1)) As Byte
                reader.Read(saveData, 0, CInt(reader.Length))
                reader.Close()

                dlg.SectionData = saveData

                ' OK writes the caption, category and new data through pUpdateDatabaseSection. No
                ' deletes the section and its file, and any other result leaves everything as it
                ' was.
                Select Case dlg.ShowDialog(Owner, databasePath, projectSystemID, contactID, invoiceID)
                    Case DialogResult.OK
                        row.SectionCaption = dlg.SectionCaption
                        row.Category = dlg.SectionCategory

                        saveData = dlg.SectionData

                        pUpdateDatabaseSection(IO.Path.GetDirectoryName(databasePath), row, saveData)
                        Return dlg.SectionKey
                    Case DialogResult.No
                        pDeleteDatabaseSection(IO.Path.GetDirectoryName(databasePath), row)
                        Return String.Empty
                    Case Else
                        Return String.Empty
                End Select
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

    Public Shared Sub ReplaceParameters(ByRef commandText As String, ByVal projectSystemID As Integer, ByVal invoiceID As Integer)
        Try
            commandText = commandText.Replace("@param_SelectedProjectSystemID", projectSystemID)
            commandText = commandText.Replace("@param_SelectedInvoiceID", invoiceID)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the values for each token found in parameterList, always in the fixed order project
    ''' ID, invoice ID, mailing address, whatever order the tokens appear in.
    ''' </summary>
    Public Shared Function ReplaceCalculatedParameters(ByVal parameterList As String, ByVal projectSystemID As Integer, ByVal invoiceID As Integer) As String()
        Dim calcParams() As String
        Try
            Dim paramCount As Integer
            If parameterList.IndexOf("@param_SelectedProjectSystemID") <> -1 Then
                ' ReDim Preserve grows the array by one slot for each token found. A list holding
                ' the project and address tokens with project 42 gives {"42", address}.
                ReDim Preserve calcParams(paramCount)
                calcParams(paramCount) = projectSystemID.ToString
                paramCount += 1
            End If
            If parameterList.IndexOf("@param_SelectedInvoiceID") <> -1 Then
                ReDim Preserve calcParams(paramCount)
                calcParams(paramCount) = invoiceID.ToString
                paramCount += 1
            End If

            If parameterList.IndexOf("@param_EnvelopeMailingAddress") <> -1 Then
                ReDim Preserve calcParams(paramCount)
                calcParams(paramCount) = Common.Template.EnvelopeMailingAddress
            End If

            ' When no token is found, the array was never dimensioned, so Nothing is returned.
            Return calcParams
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function

#End Region

#Region "Template Manager"

#Region "Get"

    ''' <summary>
    ''' Lists all templates ordered by Type, then Description.
    ''' </summary>
    Public Shared Function GetTemplateList(ByVal databasePath As String) As DatabaseDataset.TemplateListDataTable
        '*** GET LIST OF TEMPLATES, IF ANY ***'
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            Dim sql As String
            sql = "SELECT Description, FileName, ID, Type FROM tblTemplates ORDER BY Type, Description"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim [set] As New DatabaseDataset
            da.Fill([set].TemplateList)
            Return [set].TemplateList
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists only templates of the given Type, ordered by Description.
    ''' </summary>
    Public Shared Function GetTemplateList(ByVal databasePath As String, ByVal filterTemplateType As Integer) As DatabaseDataset.TemplateListDataTable
        Dim conn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Try
            Dim sql As String = "SELECT Description, FileName, ID, Type FROM tblTemplates WHERE Type=" & filterTemplateType.ToString & " ORDER BY Type, Description"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            da = New OleDb.OleDbDataAdapter(sql, conn)
            Dim [set] As New DatabaseDataset
            da.Fill([set].TemplateList)
            Return [set].TemplateList
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
            da.Dispose()
        End Try
    End Function

#End Region

#Region "Add"

    Public Shared Function AttachAssociatedDocument(ByVal databasePath As String, ByVal filePath As String, ByVal projectID As Integer, ByVal invoiceID As Integer, ByVal docTypeID As Integer, ByVal description As String) As DialogResult
        Dim conn As OleDb.OleDbConnection
        Try
            Dim sql As String
            Dim cmd As OleDb.OleDbCommand
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            ' IsBRIROTECDoc is compared with -1, the value Access stores for True. A document with the
            ' same type, project, invoice and file is inserted only once; a repeat call inserts
            ' nothing and still returns OK.
            sql = "SELECT COUNT(DocID) FROM tblDocuments WHERE (IsBRIROTECDoc=-1) AND (DocTypeID=" & docTypeID & ") AND (ProjectID=" & projectID & ") AND (InvoiceID=" & invoiceID & ") AND (File=?)"
            cmd = New OleDb.OleDbCommand(sql, conn)
            ' OleDb matches ? placeholders by position, so parameters must be added in placeholder
            ' order. The names are only labels, and a null path is sent as an empty string.
            cmd.Parameters.AddWithValue("@File", If(filePath, String.Empty))
            Dim exists As Integer = cmd.ExecuteScalar
            If exists = 0 Then
                sql = "INSERT INTO tblDocuments (IsBRIROTECDoc, DocTypeID, ProjectID, InvoiceID, File, Description) " & _
                    "VALUES (-1, " & docTypeID & ", " & projectID & ", " & invoiceID & ", ?, ?)"
                cmd = New OleDb.OleDbCommand(sql, conn)
                ' Added in the same order as File and Description in the VALUES list.
                cmd.Parameters.AddWithValue("@File", If(filePath, String.Empty))
                cmd.Parameters.AddWithValue("@Description", If(description, String.Empty))
                cmd.ExecuteNonQuery()
            End If
            Return DialogResult.OK
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Adds a tblTemplates row that stores only the file name, not its folder. For
    ''' "C:\t\Letter.dot" it stores "Letter.dot". It returns OK, or DialogResult.None after a
    ''' reported error.
    ''' </summary>
    Public Shared Function AttachDatabaseTemplate(ByVal databasePath As String, ByVal filePath As String, ByVal description As String, _
            ByVal templateType As Integer) As DialogResult
        Dim conn As OleDb.OleDbConnection
        Try
            Dim sql As String
            Dim cmd As OleDb.OleDbCommand
            sql = "INSERT INTO tblTemplates (Description, Filename, Type) VALUES (?,?," & templateType & ")"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            cmd = New OleDb.OleDbCommand(sql, conn)
            cmd.Parameters.AddWithValue("@Description", If(description, String.Empty))
            ' GetFileName drops the folder here, so IsTemplateAttached and the delete and update
            ' calls match on the bare file name.
            cmd.Parameters.AddWithValue("@Filename", If(IO.Path.GetFileName(filePath), String.Empty))
            cmd.ExecuteNonQuery()
            Return DialogResult.OK
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Copies a template into the Templates folder and adds its tblTemplates row, using the
    ''' description and type from the XML file beside it. It returns Cancel, with nothing copied,
    ''' when that XML file is missing or holds no TemplateList row.
    ''' </summary>
    Public Shared Function ImportDatabaseTemplate(ByVal databasePath As String, ByVal filePath As String) As DialogResult
        Dim conn As OleDb.OleDbConnection
        Dim sql As String
        Dim cmd As OleDb.OleDbCommand
        ' The combined folder ends in a backslash, so appending the file name gives "...\MidaRix
        ' Support\Templates\Letter.dot".
        Dim saveFilePath As String = IO.Path.Combine(IO.Path.GetDirectoryName(databasePath), "MidaRix Support\Templates\") & IO.Path.GetFileName(filePath)
        ' The info file lies beside the template being imported. For "C:\x\Letter.dot" it is
        ' "C:\x\Letter.xml".
        Dim saveInfoPath As String = IO.Path.ChangeExtension(filePath, ".xml")
        Try
            '*** TEST FOR INFO FILE - WITHOUT THIS THE IMPORT FAILS ***'
            Dim [set] As DatabaseDataset
            Dim row As DatabaseDataset.TemplateListRow
            If Not IO.File.Exists(saveInfoPath) Then
                Return DialogResult.Cancel
            Else
                [set] = New DatabaseDataset
                [set].ReadXml(saveInfoPath)
                If [set].TemplateList.Rows.Count = 0 Then Return DialogResult.Cancel
            End If

            '*** COPY ACTUAL FILE ***'
            IO.File.Copy(filePath, saveFilePath)
            '*** IMPORT INFO ***'
            row = [set].TemplateList.Rows(0)
            ' The template type is taken from the info file's first row, not from the caller.
            sql = "INSERT INTO tblTemplates (Description, Filename, Type) VALUES (?,?," & row.Type & ")"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            cmd = New OleDb.OleDbCommand(sql, conn)
            cmd.Parameters.AddWithValue("@Description", If(row.Description, String.Empty))
            cmd.Parameters.AddWithValue("@Filename", If(IO.Path.GetFileName(filePath), String.Empty))
            cmd.ExecuteNonQuery()
            Return DialogResult.OK
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

#End Region

#Region "Delete"

    ''' <summary>
    ''' Removes every tblTemplates row with this file name and then removes the template file.
    ''' filePath is expected to be a bare file name inside the Templates folder. With storeBackup,
    ''' the row is first saved as Backup\&lt;name&gt;.xml and the file is moved into Backup, ready
    ''' for ImportDatabaseTemplate; without it, the file is deleted. It returns True, or False after
    ''' a reported error.
    ''' </summary>
    Public Shared Function DeleteDatabaseTemplate(ByVal databasePath As String, ByVal filePath As String, Optional ByVal storeBackup As Boolean = True) As Boolean
        Dim exportSet As New DatabaseDataset
        Dim conn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Try
            '*** CREATE BACKUP DIRECTORY IF IT DOES NOT EXIST ***'
            IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetDirectoryName(databasePath), "MidaRix Support\Templates\Backup"))

            If storeBackup Then
                '*** STORE BACKUP XML, TO MAKE RESTORATION AS EASY AS POSSIBLE ***'
                exportSet.Merge(GetTemplateList(databasePath))
                ' FindByFilename must match the stored Filename exactly. When no row matches,
                ' pSaveTemplateXMLInfo receives Nothing and writes no XML.
                pSaveTemplateXMLInfo(exportSet.TemplateList.FindByFilename(filePath), IO.Path.Combine(IO.Path.GetDirectoryName(databasePath), "MidaRix Support\Templates\Backup\" & _
                    IO.Path.GetFileNameWithoutExtension(filePath) & ".xml"))
            End If

            '*** DELETE INSTANCES OF IT FROM THE TEMPLATE TABLE ***'
            Dim sql As String = "DELETE FROM tblTemplates WHERE (FileName = ?)"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            cmd = New OleDb.OleDbCommand(sql, conn)
            cmd.Parameters.AddWithValue("@FileName", If(IO.Path.GetFileName(filePath), String.Empty))
            cmd.ExecuteNonQuery()

            ' filePath is rebuilt as the full path inside the Templates folder, so the steps below
            ' act on that copy.
            filePath = IO.Path.Combine(IO.Path.GetDirectoryName(databasePath), "MidaRix Support\Templates\") & filePath
            Dim saveFilePath As String = IO.Path.Combine(IO.Path.GetDirectoryName(databasePath), "MidaRix Support\Templates\Backup\" & IO.Path.GetFileName(filePath))
            ' An older backup of the same name is deleted first, because File.Move throws when the
            ' target exists.
            If IO.File.Exists(saveFilePath) And storeBackup Then IO.File.Delete(saveFilePath)
            If IO.File.Exists(filePath) And storeBackup Then
                '*** MOVE TO BACKUP ***'
                IO.File.Move(filePath, saveFilePath)
            ElseIf IO.File.Exists(filePath) Then
                '*** otherwise, PERMANENTLY DELETE ***'
                IO.File.Delete(filePath)
            End If

            Return True
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' Sets a new Type on every tblTemplates row with this file name, matched on the bare name. It
    ''' returns OK, or DialogResult.None after a reported error.
    ''' </summary>
    Public Shared Function UpdateDatabaseTemplate(ByVal databasePath As String, ByVal filePath As String, ByVal newTemplateType As Integer) As DialogResult
        Dim conn As OleDb.OleDbConnection
        Try
            Dim sql As String
            Dim cmd As OleDb.OleDbCommand
            sql = "UPDATE tblTemplates SET Type=" & newTemplateType & " WHERE (FileName = ?)"
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            cmd = New OleDb.OleDbCommand(sql, conn)
            cmd.Parameters.AddWithValue("@FileName", If(IO.Path.GetFileName(filePath), String.Empty))
            cmd.ExecuteNonQuery()
            Return DialogResult.OK
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Counts tblTemplates rows whose FileName equals filePath exactly as passed, so callers must
    ''' pass the bare file name.
    ''' </summary>
    Public Shared Function IsTemplateAttached(ByVal databasePath As String, ByVal filePath As String) As Boolean
        '*** TEST IF ALREADY ADDED ***'
        Dim conn As OleDb.OleDbConnection
        Try
            Dim sql As String = "SELECT COUNT(ID) FROM tblTemplates WHERE FileName=?"
            Dim cmd As OleDb.OleDbCommand
            conn = New OleDb.OleDbConnection(ConnectionString(databasePath))
            conn.Open()
            cmd = New OleDb.OleDbCommand(sql, conn)
            cmd.Parameters.AddWithValue("@FileName", If(filePath, String.Empty))
            Return cmd.ExecuteScalar > 0
        Catch ex As Exception
            pHandleError(ex)
        Finally
            If conn.State <> ConnectionState.Closed Then
                conn.Close()
                conn.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns OK when no template has this file name. Otherwise it asks the user and returns Yes
    ''' or No, with No as the default button, so callers must accept Yes as well as OK.
    ''' </summary>
    Public Shared Function OkToAttachTemplate(ByVal databasePath As String, ByVal fileName As String) As DialogResult
        If IsTemplateAttached(databasePath, IO.Path.GetFileName(fileName)) Then
            Return MessageBox.Show("A template already exists with a duplicate filename." & Environment.NewLine & "Would you like to overwrite it?", _
                "Confirm Overwrite", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        Else
            Return DialogResult.OK
        End If
    End Function

#End Region

    ''' <summary>
    ''' Shows the template manager modally. Errors are shown with MsgBox rather than pHandleError.
    ''' </summary>
    Public Shared Function ShowTemplateManager(ByVal owner As IWin32Window) As Object
        Try
            Dim dlg As New TemplateManagerDialog
            '*** SHOW THE TEMPLATE MANAGER DIALOG ***'
            dlg.ShowDialog(owner)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Dispose"

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) below.
        Dispose(True)
        ' Dispose(True) has already run, so finalization is not needed for this object.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Holds no resources of its own. It only records that disposal has happened, so repeated calls
    ''' have no effect.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region


End Class
