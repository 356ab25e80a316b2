Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports BRIROTEC

' The editor's template and database jobs (issue 7), each run from the editor's own forms on a demo
' database laid out by the library (005) as the launcher creates it. Modal dialogs are answered by a
' timer on the UI thread that finds the open form; any dialog not expected is cancelled and listed.
Public Class EditorTemplateTests
    Implements IDisposable

    Private ReadOnly _Data As String = NewTempFolder()
    Private _Form As DocumentForm

    Public Sub New()
        Assert.True(New Database().ExtractDemoDatabase(Nothing, _Data))
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(BRIROTEC.Database.REGISTRYPATH_VBA)
            key.SetValue("BackEndPath", _Data)
            key.SetValue("LastUser", 1)
        End Using
        IO.File.WriteAllText(IO.Path.Combine(BinPath, "Databases.xml"),
            "<Databases><Databases><Index>0</Index><Caption>Demo</Caption><Path>" & BackendFile &
            "</Path><Selected>true</Selected></Databases></Databases>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Form IsNot Nothing Then _Form.Dispose()
        Common.Template = Nothing
        IO.File.Delete(IO.Path.Combine(BinPath, "Databases.xml"))
        IO.File.Delete(IO.Path.Combine(BinPath, "Startup.xml"))
    End Sub

    Private ReadOnly Property BackendFile As String
        Get
            Return IO.Path.Combine(_Data, "Backend.mdb")
        End Get
    End Property

    Private Function Support(ParamArray names() As String) As String
        Return IO.Path.Combine({_Data, "MidaRix Support"}.Concat(names).ToArray())
    End Function

    ' A query through the editor's own Jet engine (Mono's OleDb must never be created).
    Private Function Scalar(sql As String) As Object
        Dim type As Type = GetType(DocumentForm).Assembly.GetType("System.Data.OleDb.OleDbConnection", True)
        Using conn As IDbConnection = CType(Activator.CreateInstance(type, BRIROTEC.Database.ConnectionString(BackendFile)), IDbConnection)
            conn.Open()
            Using cmd As IDbCommand = conn.CreateCommand()
                cmd.CommandText = sql
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' The form as the user sees it, with every group of the template panel opened.
    Private Function Shown(form As DocumentForm) As DocumentForm
        _Form = form
        For Each group As Janus.Windows.ExplorerBar.ExplorerBarGroup In form.uxTemplateExplorerbar.Groups
            group.Expanded = True
        Next
        Application.DoEvents()
        Assert.True(form.Visible)
        Return form
    End Function

    Private Shared Function Text(tx As TXTextControl.TextControl) As String
        Dim plain As String = Nothing
        tx.Save(plain, TXTextControl.StringStreamType.PlainText)
        Return plain
    End Function

    ' Drops a row of the template panel's field or section grid on the text, as Grid_RowDrag hands it over.
    Private Shared Sub Drop(form As DocumentForm, table As DataTable, key As String)
        Dim row As DataRowView = table.DefaultView.Cast(Of DataRowView).Single(Function(r) CStr(r(1)) = key)
        Dim e As New DragEventArgs(New DataObject(row), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.uxTextControl, {e})
    End Sub

    Private Shared Sub Raise(target As Object, handler As String, ParamArray args() As Object)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    ' ---- answering dialogs ------------------------------------------------------------------------

    ''' <summary>
    ''' Runs a job; each modal dialog it opens gets the next answer (dialogs past the answers are
    ''' cancelled). Returns the caption, and a message box's text, of every dialog in order.
    ''' </summary>
    Private Shared Function Answer(job As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim handled As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dlg As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
                    If dlg Is Nothing Then Return
                    handled.Add(dlg)
                    Dim message As FieldInfo = dlg.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    seen.Add(dlg.Text & If(message Is Nothing, "", ": " & CStr(message.GetValue(dlg))))
                    If pending.Count > 0 Then pending.Dequeue()(dlg) Else dlg.DialogResult = DialogResult.Cancel
                End Sub
            timer.Start()
            job()
            Application.DoEvents()
        End Using
        Return seen
    End Function

    Private Shared Function Press(caption As String) As Action(Of Form)
        Return Sub(dlg) Controls(dlg).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Function

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ' ---- template panel ---------------------------------------------------------------------------

    <Fact>
    Public Sub TemplatePanelListsTheDatabaseAndPreviewsTheMergedTemplate()
        Dim form As DocumentForm = Shown(New DocumentForm(True))
        Dim data As BRIROTEC.DatabaseDataset = form.ucDatabaseDataset

        Assert.Equal(BackendFile, form.uxTIDatabase.SelectedValue)
        Assert.False(form.uxTIDatabase.Enabled)
        Dim stock As New DataSet
        stock.ReadXml(Support("DatabaseFields.xml"))
        Assert.Equal(stock.Tables("DatabaseFields").Rows.Count, data.DatabaseFields.Count)

        ' The pickers: two projects; contacts and invoices follow the project unless unfiltered.
        Assert.Equal(2, data.ProjectList.Count)
        form.uxTIProject.Value = 2
        Assert.Equal(2, CInt(form.uxTIContact.Value))
        Assert.Equal(1, data.ContactList.Count)
        Assert.Equal(0, data.InvoiceList.Count)
        form.uxTIFilterContacts.Checked = False
        form.uxTIFilterInvoices.Checked = False
        Assert.Equal(2, data.ContactList.Count)
        Assert.Equal(1, data.InvoiceList.Count)
        form.uxTIFilterContacts.Checked = True
        form.uxTIProject.Value = 1
        Assert.Equal(1, CInt(form.uxTIContact.Value))
        Assert.Equal(1, CInt(form.uxTIInvoice.Value))

        ' Fields dragged into the text show as «#», or by name with Show Field Names.
        form.uxTextControl.Selection.Text = "Survey for "
        Drop(form, data.DatabaseFields, "ProjectClientName")
        form.uxTextControl.Selection.Text = " at "
        Drop(form, data.DatabaseFields, "ProjectSiteAddress")
        Assert.Equal({"dbf_ProjectClientName", "dbf_ProjectSiteAddress"}, form.uxTextControl.TextFields.Cast(Of TXTextControl.TextField).Select(Function(f) f.Name))
        Assert.Contains("Survey for «#» at «#»", Text(form.uxTextControl))
        form.uxTIShowFieldNames.Checked = True
        Assert.Contains("Survey for «ProjectClientName» at «ProjectSiteAddress»", Text(form.uxTextControl))

        ' Preview merges a copy of the template with the picked project, then shows it for print.
        Dim merged As String = Nothing
        Dim seen As List(Of String) = Answer(Sub() form.uxTIShowData.PerformClick(),
            Sub(dlg)
                merged = Text(form.uxTextControl.Controls.OfType(Of BRIROTECTextControl).Single())
                dlg.Close()
            End Sub)
        Assert.Contains("Survey for Jordan Smith at 12 Oak Lane", merged)
        Assert.Contains("Survey for «ProjectClientName»", Text(form.uxTextControl))
    End Sub

    ' ---- database fields --------------------------------------------------------------------------

    <Fact>
    Public Sub NewFieldIsTestedAgainstTheDatabaseSavedEditedAndDeleted()
        Dim form As DocumentForm = Shown(New DocumentForm(True))
        form.uxTIProject.Value = 2

        Dim results As Integer = -1
        Dim seen As List(Of String) = Answer(Sub() form.uxTINewField.PerformClick(),
            Sub(dlg)
                Dim field As DatabaseFieldDialog = DirectCast(dlg, DatabaseFieldDialog)
                Assert.Equal("Custom Fields", field.FieldCategory)
                field.FieldKey = "ClientCity"
                field.FieldCaption = "Client City"
                field.SQLStatement = "SELECT [City] FROM [tblContacts] WHERE ([ID]="
                field.uxSQLStatement.SelectionStart = field.uxSQLStatement.TextLength
                field.uxParameter.SelectedIndex = 1
                field.uxInsertParameter.PerformClick()
                field.uxSQLStatement.AppendText(")")
                Assert.False(field.uxAcceptButton.Enabled)
                field.uxTestSQL.PerformClick()
                results = DirectCast(field.uxResults.DataSource, DataTable).Rows.Count
                Assert.Equal("Eugene", DirectCast(field.uxResults.DataSource, DataTable).Rows(0)(0))
                field.uxAcceptButton.PerformClick()
            End Sub,
            Press("OK"))
        Assert.Equal({"Database Field", "SQL Statement Test Succeeded.: SQL Statement succesfully executed."}, seen)
        Assert.Equal(1, results)

        Dim saved As New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseFields.xml"))
        Dim row As BRIROTEC.DatabaseDataset.DatabaseFieldsRow = saved.DatabaseFields.FindByFieldKey("ClientCity")
        Assert.Equal("SELECT [City] FROM [tblContacts] WHERE ([ID]=(SELECT [Contact1] FROM [tblProjects] WHERE ([ProjectID]=@param_SelectedProjectSystemID)))", row.SQLStatement)
        Assert.Equal("Custom Fields", row.Category)
        Assert.Equal("ClientCity", form.uxTIFields.GetValue("FieldKey"))

        ' The grid's ellipsis edits the current field; Delete (confirmed) removes it from the file.
        seen = Answer(Sub() Raise(form, "uxTIFields_ColumnButtonClick", form.uxTIFields, New Janus.Windows.GridEX.ColumnActionEventArgs(form.uxTIFields.RootTable.Columns("FieldKey"))),
            Sub(dlg)
                Dim field As DatabaseFieldDialog = DirectCast(dlg, DatabaseFieldDialog)
                Assert.Equal("Client City", field.FieldCaption)
                field.uxDelete.PerformClick()
            End Sub,
            Press("Yes"))
        Assert.Equal(2, seen.Count)
        saved = New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseFields.xml"))
        Assert.Null(saved.DatabaseFields.FindByFieldKey("ClientCity"))
        Assert.NotNull(saved.DatabaseFields.FindByFieldKey("CompanyName"))
        Assert.Null(form.ucDatabaseDataset.DatabaseFields.FindByFieldKey("ClientCity"))
    End Sub

    ' ---- database sections ------------------------------------------------------------------------

    <Fact>
    Public Sub NewSectionIsSavedWithItsFileMergedAndDeleted()
        Dim form As DocumentForm = Shown(New DocumentForm(True))

        Dim seen As List(Of String) = Answer(Sub() form.uxTINewSection.PerformClick(),
            Sub(dlg)
                Dim section As DatabaseSectionDialog = DirectCast(dlg, DatabaseSectionDialog)
                Dim editor As SectionEditorControl = section.uxSectionEditor
                Assert.Equal("Custom Sections", section.SectionCategory)
                Assert.NotNull(editor.ucDatabaseDataset.DatabaseFields.FindByFieldKey("CompanyName"))
                section.SectionKey = "Terms"
                section.SectionCaption = "Payment Terms"
                editor.uxPageWidth.SelectedIndex = 1
                editor.uxTextControl.Selection.Text = "Payable to "
                editor.uxTextControl.InsertDatabaseField("CompanyName")
                section.uxAcceptButton.PerformClick()
            End Sub)
        Assert.Equal({"Database Section"}, seen)

        Dim saved As New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseSections.xml"))
        Assert.Equal("Terms.pts", saved.DatabaseSections.FindBySectionKey("Terms").SectionFile)
        Assert.True(IO.File.Exists(Support("Sections", "Terms.pts")))
        Assert.Equal("Terms", form.uxTISections.GetValue("SectionKey"))

        ' The section dragged into a template merges with its fields.
        Drop(form, form.ucDatabaseDataset.DatabaseSections, "Terms")
        Dim merged As String = Nothing
        Answer(Sub() form.uxTIShowData.PerformClick(),
            Sub(dlg)
                merged = Text(form.uxTextControl.Controls.OfType(Of BRIROTECTextControl).Single())
                dlg.Close()
            End Sub)
        Assert.Contains("Payable to Demo Company Name", merged)

        ' The ellipsis opens it again with its text; Delete removes the entry and the file.
        seen = Answer(Sub() Raise(form, "uxTISections_ColumnButtonClick", form.uxTISections, New Janus.Windows.GridEX.ColumnActionEventArgs(form.uxTISections.RootTable.Columns("SectionKey"))),
            Sub(dlg)
                Dim section As DatabaseSectionDialog = DirectCast(dlg, DatabaseSectionDialog)
                Assert.Contains("Payable to", Text(section.uxSectionEditor.uxTextControl))
                section.uxDelete.PerformClick()
            End Sub,
            Press("Yes"))
        Assert.Equal(2, seen.Count)
        saved = New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseSections.xml"))
        Assert.Null(saved.DatabaseSections.FindBySectionKey("Terms"))
        Assert.False(IO.File.Exists(Support("Sections", "Terms.pts")))
    End Sub

End Class
