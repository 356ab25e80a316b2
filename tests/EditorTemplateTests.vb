Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports BRIROTEC

' The editor's template and database jobs, each run from the editor's own forms on a demo
' database laid out by the library (005) as the launcher creates it. Modal dialogs are answered by a
' timer on the UI thread that finds the open form; any dialog not expected is cancelled and listed.
Public Class EditorTemplateTests
    Implements IDisposable

    Private ReadOnly _Data As String = NewEditorDatabase()
    Private _Form As DocumentForm

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Form IsNot Nothing Then _Form.Dispose()
        Common.Template = Nothing
        IO.File.Delete(IO.Path.Combine(BinPath, "Databases.xml"))
        IO.File.Delete(IO.Path.Combine(BinPath, "Startup.xml"))
        ' The dialogs' fonts and images are let go while GDI+ still runs (not at the domain's unload).
        GC.Collect()
        GC.WaitForPendingFinalizers()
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

    ' The form as the user sees it, with every group of the template panel opened; it opens no dialog.
    Private Function Shown(open As Func(Of DocumentForm)) As DocumentForm
        If _Form IsNot Nothing Then _Form.Dispose()
        Assert.Empty(Answer(Sub() _Form = open()))
        For Each group As Janus.Windows.ExplorerBar.ExplorerBarGroup In _Form.uxTemplateExplorerbar.Groups
            group.Expanded = True
        Next
        Application.DoEvents()
        Assert.True(_Form.Visible)
        Return _Form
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

    ' A command of a form's (or the section editor's) menus and toolbars, as its CommandClick hands it over.
    Private Shared Sub Command(form As Control, item As Janus.Windows.UI.CommandBars.UICommand)
        Raise(form, "MenuToolbar_CommandClick", form, New Janus.Windows.UI.CommandBars.CommandEventArgs(item))
    End Sub

    ' A task of the Template Manager, on the template picked in the given category.
    Private Shared Sub Task(manager As TemplateManagerDialog, key As String, Optional category As Integer = -1, Optional file As String = Nothing)
        If category >= 0 Then manager.uxTemplateTypes.SelectedNode = manager.uxTemplateTypes.Nodes(category)
        Application.DoEvents()
        If file IsNot Nothing Then Assert.True(manager.uxTemplates.Find(manager.uxTemplates.RootTable.Columns("FileName"), Janus.Windows.GridEX.ConditionOperator.Equal, file, 0, 1))
        Dim item As Janus.Windows.ExplorerBar.ExplorerBarItem = manager.uxTemplateExplorerbar.Groups.SelectMany(Function(g) g.Items).Single(Function(i) i.Key = key)
        Raise(manager, "uxTemplateExplorerbar_ItemClick", manager.uxTemplateExplorerbar, New Janus.Windows.ExplorerBar.ItemEventArgs(item))
    End Sub

    ' A template made in the editor's own text control: text and database fields, saved as a template.
    Private Function MakeTemplate(name As String, ParamArray parts() As String) As String
        Dim file As String = Support("Templates", name)
        Using host As New Form, tx As New BRIROTECTextControl
            host.Controls.Add(tx)
            host.Show()
            tx.NewTemplate()
            For i As Integer = 0 To parts.Length - 1
                If i Mod 2 = 0 Then tx.Selection.Text = parts(i) Else tx.InsertDatabaseField(parts(i))
            Next
            Assert.Equal(DialogResult.OK, tx.SaveTemplate(file, TXTextControl.StreamType.InternalFormat))
        End Using
        Return file
    End Function

    ' What /ReadXML reads: Common.pReadXML on the Startup.xml that QUANEVEL writes beside the exe.
    Private Shared Function ReadStartupXml(midaRix As QUANEVEL.VBAMidaRix) As TemplateData
        midaRix.CreateXMLFile(BinPath)
        Dim read As MethodInfo = GetType(DocumentForm).Assembly.GetType("BRIROTEC.Common").GetMethod("pReadXML", BindingFlags.NonPublic Or BindingFlags.Static)
        Return CType(read.Invoke(Nothing, Nothing), TemplateData)
    End Function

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
                    ' The answer runs from the dialog's own message loop, so the dialogs it opens in
                    ' turn are answered by later ticks.
                    Dim reply As Action(Of Form) = If(pending.Count > 0, pending.Dequeue(), Sub(f) f.DialogResult = DialogResult.Cancel)
                    dlg.BeginInvoke(Sub()
                                        Try
                                            reply(dlg)
                                        Catch ex As Exception
                                            seen.Add("(answer failed: " & ex.Message & ")")
                                            dlg.DialogResult = DialogResult.Cancel
                                        End Try
                                    End Sub)
                End Sub
            timer.Start()
            job()
            Application.DoEvents()
        End Using
        ' The program leaves its closed dialogs to the finalizer, which under Mono would lay out
        ' their owner again while the domain unloads.
        For Each dlg As Form In handled
            dlg.Dispose()
        Next
        Return seen
    End Function

    Private Shared Function Press(caption As String) As Action(Of Form)
        Return Sub(dlg) Controls(dlg).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Function

    ' Presses a dialog's button once the events of the answer's changes have run.
    Private Shared Sub Accept(button As Button)
        Application.DoEvents()
        Assert.True(button.Enabled, button.Text & " is disabled")
        button.PerformClick()
    End Sub

    ' A dialog of the program: the answer works on it as its own type.
    Private Shared Function Dialog(Of T As Form)(answer As Action(Of T)) As Action(Of Form)
        Return Sub(dlg) answer(DirectCast(dlg, T))
    End Function

    ' A file dialog: picks the filter, types the full path into the file name box and presses Open.
    Private Shared Function PickFile(file As String, filter As Integer) As Action(Of Form)
        Return Sub(dlg)
                   Controls(dlg).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDownList AndAlso c.Items.Count = 2).SelectedIndex = filter - 1
                   Controls(dlg).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   Press("Open")(dlg)
               End Sub
    End Function

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ' ---- template panel ---------------------------------------------------------------------------

    <Fact>
    Public Sub TemplatePanelListsTheDatabaseAndPreviewsTheMergedTemplate()
        Dim form As DocumentForm = Shown(Function() New DocumentForm(True))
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

        ' Fields dragged into the text show by name, or as «#» without Show Field Names. One dropped
        ' on a field lands beside it.
        form.uxTextControl.Selection.Text = "Survey for "
        Drop(form, data.DatabaseFields, "ProjectClientName")
        form.uxTextControl.Selection = New TXTextControl.Selection(Text(form.uxTextControl).IndexOf("Name»"), 0)
        Drop(form, data.DatabaseFields, "ProjectSiteAddress")
        form.uxTextControl.Selection = New TXTextControl.Selection(Text(form.uxTextControl).IndexOf("»«") + 1, 0)
        form.uxTextControl.Selection.Text = " at "
        Assert.Equal({"dbf_ProjectClientName", "dbf_ProjectSiteAddress"}, form.uxTextControl.TextFields.Cast(Of TXTextControl.TextField).Select(Function(f) f.Name))
        Assert.Contains("Survey for «ProjectClientName» at «ProjectSiteAddress»", Text(form.uxTextControl))
        form.uxTIShowFieldNames.Checked = False
        Assert.Contains("Survey for «#» at «#»", Text(form.uxTextControl))

        ' Preview merges a copy of the template with the picked project, then shows it for print.
        Dim merged As String = Nothing
        Dim seen As List(Of String) = Answer(Sub() form.uxTIShowData.PerformClick(),
            Sub(dlg)
                merged = Text(form.uxTextControl.Controls.OfType(Of BRIROTECTextControl).Single())
                dlg.Close()
            End Sub)
        Assert.Contains("Survey for Jordan Smith at 12 Oak Lane", merged)
        Assert.Contains("Survey for «#»", Text(form.uxTextControl))
        Assert.StartsWith("Print Preview", seen.Single())
    End Sub

    ' ---- database fields --------------------------------------------------------------------------

    <Fact>
    Public Sub NewFieldIsTestedAgainstTheDatabaseSavedEditedAndDeleted()
        Dim form As DocumentForm = Shown(Function() New DocumentForm(True))
        form.uxTIProject.Value = 2

        ' A stock field opens locked: only custom fields may be changed, tested or deleted.
        Assert.True(form.uxTIFields.Find(form.uxTIFields.RootTable.Columns("FieldKey"), Janus.Windows.GridEX.ConditionOperator.Equal, "CompanyName", 0, 1))
        Dim seen As List(Of String) = Answer(Sub() Raise(form, "uxTIFields_ColumnButtonClick", form.uxTIFields, New Janus.Windows.GridEX.ColumnActionEventArgs(form.uxTIFields.RootTable.Columns("FieldKey"))),
            Dialog(Of DatabaseFieldDialog)(Sub(field)
                                               Assert.Equal("Company Information", field.FieldCategory)
                                               Assert.True(field.uxSQLStatement.ReadOnly)
                                               Assert.False(field.uxTestSQL.Enabled Or field.uxDelete.Enabled Or field.uxAcceptButton.Enabled)
                                               Press("Cancel")(field)
                                           End Sub))
        Assert.Equal({"Database Field"}, seen)

        seen = Answer(Sub() form.uxTINewField.PerformClick(),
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
                Assert.Equal("Eugene", DirectCast(field.uxResults.DataSource, DataTable).Rows.Cast(Of DataRow).Single()(0))
                Accept(field.uxAcceptButton)
            End Sub,
            Press("OK"))
        Assert.Equal({"Database Field", "SQL Statement Test Succeeded.: SQL Statement succesfully executed."}, seen)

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
        Assert.Equal({"Database Field", "Confirm Delete"}, seen.Select(Function(s) s.Split(":"c)(0)))
        saved = New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseFields.xml"))
        Assert.Null(saved.DatabaseFields.FindByFieldKey("ClientCity"))
        Assert.NotNull(saved.DatabaseFields.FindByFieldKey("CompanyName"))
        Assert.Null(form.ucDatabaseDataset.DatabaseFields.FindByFieldKey("ClientCity"))
    End Sub

    ' ---- database sections ------------------------------------------------------------------------

    <Fact>
    Public Sub NewSectionIsSavedWithItsFileMergedAndDeleted()
        Dim form As DocumentForm = Shown(Function() New DocumentForm(True))

        Dim seen As List(Of String) = Answer(Sub() form.uxTINewSection.PerformClick(),
            Sub(dlg)
                Dim section As DatabaseSectionDialog = DirectCast(dlg, DatabaseSectionDialog)
                Dim editor As SectionEditorControl = section.uxSectionEditor
                Assert.Equal("Custom Sections", section.SectionCategory)
                Assert.NotNull(editor.ucDatabaseDataset.DatabaseFields.FindByFieldKey("CompanyName"))
                section.SectionKey = "Terms"
                section.SectionCaption = "Payment Terms"
                editor.uxPageWidth.SelectedIndex = 1
                Assert.Equal(New Size(1100, 850), editor.uxTextControl.PageSize)
                editor.uxTextControl.Selection.Text = "Payable to "
                editor.uxTextControl.InsertDatabaseField("CompanyName")
                Command(editor, editor.umFormatListStyleFormat6)
                Assert.Equal(6, editor.uxTextControl.FormatListStyle)
                editor.uxTextControl.Selection = New TXTextControl.Selection(editor.uxTextControl.TextChars.Count, 0)
                editor.uxTextControl.Selection.Text = vbLf & "within 30 days"
                Accept(section.uxAcceptButton)
            End Sub)
        Assert.Equal({"Database Section"}, seen)

        Dim saved As New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseSections.xml"))
        Assert.Equal("Terms.pts", saved.DatabaseSections.FindBySectionKey("Terms").SectionFile)
        Assert.True(IO.File.Exists(Support("Sections", "Terms.pts")))
        Assert.Equal("Terms", form.uxTISections.GetValue("SectionKey"))

        ' The section dragged into a line of a template merges with its fields, its lines in its place.
        form.uxTextControl.Selection.Text = "Terms: . Thank you."
        form.uxTextControl.Selection = New TXTextControl.Selection(7, 0)
        Drop(form, form.ucDatabaseDataset.DatabaseSections, "Terms")
        Dim merged As String = Nothing
        Answer(Sub() form.uxTIShowData.PerformClick(),
            Sub(dlg)
                merged = Text(form.uxTextControl.Controls.OfType(Of BRIROTECTextControl).Single())
                dlg.Close()
            End Sub)
        Assert.StartsWith("Terms: ", merged)
        Assert.Contains("Payable to Demo Company Name" & vbCrLf & "within 30 days. Thank you.", merged)

        ' The ellipsis opens it again with its text; Delete removes the entry and the file.
        seen = Answer(Sub() Raise(form, "uxTISections_ColumnButtonClick", form.uxTISections, New Janus.Windows.GridEX.ColumnActionEventArgs(form.uxTISections.RootTable.Columns("SectionKey"))),
            Sub(dlg)
                Dim section As DatabaseSectionDialog = DirectCast(dlg, DatabaseSectionDialog)
                Assert.Contains("Payable to", Text(section.uxSectionEditor.uxTextControl))
                section.uxDelete.PerformClick()
            End Sub,
            Press("Yes"))
        Assert.Equal({"Database Section", "Confirm Delete"}, seen.Select(Function(s) s.Split(":"c)(0)))
        saved = New BRIROTEC.DatabaseDataset
        saved.ReadXml(Support("DatabaseSections.xml"))
        Assert.Null(saved.DatabaseSections.FindBySectionKey("Terms"))
        Assert.False(IO.File.Exists(Support("Sections", "Terms.pts")))
    End Sub

    ' ---- templates --------------------------------------------------------------------------------

    <Fact>
    Public Sub TemplatesAreSavedOpenedAndManaged()
        ' Save As Template: the new template goes to MidaRix Support\Templates with its tblTemplates row.
        Dim form As DocumentForm = Shown(Function() New DocumentForm(True))
        form.uxTextControl.Selection.Text = "Invoice for "
        Drop(form, form.ucDatabaseDataset.DatabaseFields, "ProjectClientName")
        Dim seen As List(Of String) = Answer(Sub() Command(form, form.umFileSave),
            Dialog(Of SaveTemplateDialog)(Sub(d)
                                              d.TemplateDescription = "Survey invoice"
                                              d.TemplateName = "SurveyInvoice"
                                              d.uxTemplateType.SelectedIndex = 4
                                              Accept(d.uxAcceptButton)
                                          End Sub))
        Assert.Equal({"Save As Template"}, seen)
        Assert.Equal("SurveyInvoice.ptt", form.Text)
        Dim row As BRIROTEC.DatabaseDataset.TemplateListRow = BRIROTEC.Database.GetTemplateList(BackendFile).Cast(Of BRIROTEC.DatabaseDataset.TemplateListRow).Single()
        Assert.Equal({"SurveyInvoice.ptt", "Survey invoice", "4"}, {row.Filename, row.Description, CStr(row.Type)})

        ' Open Template: category and template picked in the dialog, opened in a fresh window.
        form = Shown(Function() New DocumentForm())
        seen = Answer(Sub() Command(form, form.umFileOpenTemplate),
            Dialog(Of OpenTemplateDialog)(Sub(d)
                                              d.uxTemplateTypes.SelectedNode = d.uxTemplateTypes.Nodes(4)
                                              d.uxTemplates.Row = 0
                                              Accept(d.uxAcceptButton)
                                          End Sub))
        Assert.Equal({"Open Template"}, seen)
        Assert.Equal("SurveyInvoice.ptt", form.Text)
        Assert.True(form.uxTextControl.IsTemplate)
        Assert.Equal("dbf_ProjectClientName", form.uxTextControl.TextFields.Cast(Of TXTextControl.TextField).Single().Name)

        ' Template Manager: change a type, import a template with its info file and a document,
        ' delete one (kept in Templates\Backup) and edit another in the window.
        Dim outside As String = NewTempFolder()
        IO.File.Copy(Support("Templates", "SurveyInvoice.ptt"), IO.Path.Combine(outside, "Fax.ptt"))
        Dim info As New BRIROTEC.DatabaseDataset
        info.TemplateList.AddTemplateListRow(0, 2, "Fax.ptt", "Fax cover")
        info.WriteXml(IO.Path.Combine(outside, "Fax.xml"))
        Dim letter As String = IO.Path.Combine(outside, "Letter.doc")
        Using host As New Form, tx As New BRIROTECTextControl
            host.Controls.Add(tx)
            host.Show()
            tx.Selection.Text = "Dear client,"
            tx.Save(letter, TXTextControl.StreamType.InternalUnicodeFormat)
        End Using
        seen = Answer(Sub() Command(form, form.umFileTemplateManager),
            Dialog(Of TemplateManagerDialog)(Sub(m)
                                                 Task(m, "Category", 4, "SurveyInvoice.ptt")
                                                 Task(m, "Import")
                                                 Task(m, "Import")
                                                 Task(m, "Delete", 2, "Fax.ptt")
                                                 Task(m, "Edit", 3, "Letter.ptt")
                                             End Sub),
            Dialog(Of ChangeTemplateTypeDialog)(Sub(d)
                                                    Assert.Equal(4, d.TemplateType)
                                                    d.uxTemplateType.SelectedIndex = 3
                                                    Accept(d.uxAcceptButton)
                                                End Sub),
            PickFile(IO.Path.Combine(outside, "Fax.ptt"), 2), Press("OK"),
            PickFile(letter, 1),
            Dialog(Of SaveTemplateDialog)(Sub(d)
                                              d.TemplateDescription = "Letter"
                                              d.TemplateName = "Letter"
                                              d.uxTemplateType.SelectedIndex = 3
                                              Accept(d.uxAcceptButton)
                                          End Sub), Press("OK"),
            Press("Yes"))
        Assert.Equal({"Template Manager", "Change Template Type", "Open", "Import Successfull", "Open", "Save As Template", "Import Successfull", "Cofirm Delete"},
                     seen.Select(Function(s) s.Split(":"c)(0)))
        Dim rows = BRIROTEC.Database.GetTemplateList(BackendFile).Cast(Of BRIROTEC.DatabaseDataset.TemplateListRow).Select(Function(r) r.Filename & " " & r.Type)
        Assert.Equal({"Letter.ptt 3", "SurveyInvoice.ptt 3"}, rows.OrderBy(Function(r) r))
        Assert.True(IO.File.Exists(Support("Templates", "Letter.ptt")))
        Assert.False(IO.File.Exists(Support("Templates", "Fax.ptt")))
        Assert.True(IO.File.Exists(Support("Templates", "Backup", "Fax.ptt")))
        Assert.True(IO.File.Exists(Support("Templates", "Backup", "Fax.xml")))
        Assert.Equal("Letter.ptt", form.Text)
        Assert.Contains("Dear client,", Text(form.uxTextControl))
    End Sub

    ' ---- mail merge -------------------------------------------------------------------------------

    <Fact>
    Public Sub ReportsMergeTheDatabaseAndAreFiledByTemplateType()
        ' An invoice: the project, contact and calculated invoice fields; saved to Invoices\.
        Dim template As String = MakeTemplate("Invoice.ptt", "Invoice for ", "ProjectClientName", " at ", "ProjectSiteAddress",
                                              ": ", "InvoiceDetails", "Due ", "InvoiceAmountDue", " of ", "InvoiceContractAmount")
        Dim data As TemplateData = ReadStartupXml(New QUANEVEL.VBAMidaRix With {
            .CreateReport = True, .ReportName = template, .ProjectID = 1, .ContactID = 1, .InvoiceID = 1,
            .TemplateType = TemplateData.TemplateTypes.ProjectInvoice})
        Dim form As DocumentForm = Shown(Function() New DocumentForm(data))
        Dim report As String = IO.Path.Combine(_Data, "Invoices", "1-1.doc")
        Assert.True(IO.File.Exists(report))
        Assert.Equal("1-1.doc", form.Text)
        Dim merged As String = Text(form.uxTextControl)
        Assert.Contains("Invoice for Jordan Smith at 12 Oak Lane", merged)
        Assert.Contains("Boundary survey: $1,200.00", merged)
        Assert.Contains("Due $1,200.00 of $1,815.00", merged)
        Assert.Equal("2|1|1|1-1.doc", String.Join("|", {"DocTypeID", "ProjectID", "InvoiceID", "File"}.Select(Function(c) CStr(Scalar("SELECT [" & c & "] FROM tblDocuments")))))

        ' A letter (the envelope type) is merged and shown but never saved.
        template = MakeTemplate("Envelope.ptt", "To: ", "EnvelopeMailingAddress", " from ", "CompanyName")
        data = ReadStartupXml(New QUANEVEL.VBAMidaRix With {
            .CreateReport = True, .ReportName = template, .ProjectID = 2, .ContactID = 2,
            .EnvelopeMailingAddress = "Dana Lee, 40 Mill Road", .TemplateType = TemplateData.TemplateTypes.Letter})
        form = Shown(Function() New DocumentForm(data))
        Assert.Contains("To: Dana Lee, 40 Mill Road from Demo Company Name", Text(form.uxTextControl))
        Assert.Empty(Directory.GetFiles(IO.Path.Combine(_Data, "Contracts")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM tblDocuments")))
    End Sub

End Class
