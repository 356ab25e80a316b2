Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports BRIROTEC
Imports TXTextControl

' The editor's document jobs (DocumentForm.MenuToolbar_CommandClick and BRIROTECTextControl): each
' test clicks the commands of one menu in the rendered menu bar or toolbar of a DocumentForm, on a
' demo database laid by the library, and answers the dialogs they open from a timer.
' Saved documents are loaded back into a fresh text control to see what was done to them.
Public Class EditorDocumentTests
    Implements IDisposable

    ''' <summary>
    ''' The demo database folder: Backend.mdb and every document, picture and PDF the tests make
    ''' live here.
    ''' </summary>
    Private ReadOnly _Data As String
    ''' <summary>
    ''' Captions of the dialogs the timer met during one Answer call, plus notes for dialogs
    ''' cancelled after being left open and for answers that threw; cleared at the start of each
    ''' call.
    ''' </summary>
    Private ReadOnly _Seen As New List(Of String)
    ''' <summary>
    ''' Answers waiting for the next new modal dialog, used in order; Answer fails when any of them
    ''' is left unused.
    ''' </summary>
    Private ReadOnly _Answers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Each dialog the timer has acted on, with the time it did so; this keeps a dialog from being
    ''' answered twice and lets one still open after 5 seconds be cancelled.
    ''' </summary>
    Private ReadOnly _Handled As New Dictionary(Of Form, Date)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, and its ticks still arrive inside a modal
    ''' dialog's message loop, so answers run while the click that opened the dialog is still
    ''' blocked in ShowDialog.
    ''' </summary>
    Private ReadOnly _Timer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' The one live DocumentForm; Open replaces it, and Editor and FindItem always read from it.
    ''' </summary>
    Private _Form As DocumentForm

    Public Sub New()
        ' A fixed culture keeps the numbers and dates that the tests type into dialogs and compare
        ' with the same format on every machine; the page setup test changes it on purpose.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        _Data = NewEditorDatabase()
        AddHandler _Timer.Tick, AddressOf AnswerDialog
        ' The timer is running before the first form opens, so a dialog shown during loading is
        ' cancelled and cannot block the constructor.
        _Timer.Start()
        _Form = Open(New DocumentForm())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
        If _Form IsNot Nothing Then _Form.Dispose()
        ' File.Delete does nothing when the file is absent, so this cleanup also holds for tests
        ' that never made Databases.xml.
        IO.File.Delete(IO.Path.Combine(BinPath, "Databases.xml"))
    End Sub

    ' ---- the database, documents and the form -------------------------------------------------------

    Private ReadOnly Property BackendFile As String
        Get
            Return IO.Path.Combine(_Data, "Backend.mdb")
        End Get
    End Property

    Private Function Open(form As DocumentForm) As DocumentForm
        ' Disposing the previous form keeps only one DocumentForm alive; the same form passed
        ' again is kept.
        If _Form IsNot Nothing AndAlso _Form IsNot form Then _Form.Dispose()
        _Form = form
        Pump()
        Assert.True(form.Visible)
        Return form
    End Function

    Private Shared Sub Pump()
        ' Five rounds of DoEvents let queued messages run, such as showing the form and the work
        ' that commands post, before the caller checks the result.
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private ReadOnly Property Editor As BRIROTECTextControl
        Get
            Return _Form.uxTextControl
        End Get
    End Property

    ' Types at the end of the text.
    Private Sub Type(text As String)
        ' A zero-length selection at TextChars.Count is the caret at the end of the text, and
        ' setting its Text inserts there; Type("") only moves the caret to the end, which takes it
        ' out of a text frame.
        Editor.Selection = New Selection(Editor.TextChars.Count, 0)
        Editor.Selection.Text = text
    End Sub

    ' Types at the caret as the keyboard does: a WM_CHAR message to the text box for each character.
    Private Sub TypeKeys(text As String)
        ' The first RichTextBox found in the editor's child controls is taken as the text surface
        ' that keyboard messages go to.
        Dim box As RichTextBox = AllControls(Editor).OfType(Of RichTextBox).First()
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            ' &H102 is WM_CHAR, with the character code in wParam; WndProc is protected and is
            ' therefore called by reflection, so each character passes through the editor's own
            ' key handling, which Selection.Text bypasses.
            wndProc.Invoke(box, New Object() {Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
            ' Pumping after each character lets the editor lay the text out before the next one
            ' arrives.
            Pump()
        Next
    End Sub

    Private Sub SelectText(text As String)
        ' Plain text ends lines with CRLF, while selection positions count a line break as one
        ' character, so CRLF is folded to LF before the index is taken.
        Editor.Selection = New Selection(BodyText(Editor).Replace(vbCrLf, vbLf).IndexOf(text), text.Length)
    End Sub

    Private Shared Function BodyText(tx As TextControl) As String
        Dim text As String = Nothing
        ' Save fills the ByRef string with the body as plain text, without headers and footers.
        tx.Save(text, StringStreamType.PlainText)
        Return text
    End Function

    Private Shared Function PartText(headerFooter As HeaderFooter) As String
        Dim selection As Selection = headerFooter.Selection
        ' Start 0 with Length Integer.MaxValue asks for the whole text of the header or footer;
        ' this changes that part's own selection.
        selection.Start = 0
        selection.Length = Integer.MaxValue
        Return selection.Text
    End Function

    Private Function MakeDocument(name As String, text As String) As String
        Dim file As String = IO.Path.Combine(_Data, name)
        Using host As New Form, tx As New TextControl
            ' The text control needs a parent form and a created handle before it takes text, so
            ' the document is built in its own hidden host, apart from the editor under test.
            host.Controls.Add(tx)
            tx.CreateControl()
            tx.Selection.Text = text
            tx.Save(file, StreamType.InternalUnicodeFormat)
        End Using
        Return file
    End Function

    Private Function MakePicture() As String
        Dim file As String = IO.Path.Combine(_Data, "logo.png")
        ' A blank 24 by 12 picture; only the presence of an image matters to the tests.
        Using picture As New Bitmap(24, 12)
            picture.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ' A key as the editor gets it before the text does.
    Private Function Key(keys As Keys) As Boolean
        ' ProcessCmdKey is protected and is called by reflection with an empty Message; True means
        ' the editor took the key as a shortcut and the text never sees it.
        Dim process As MethodInfo = GetType(BRIROTECTextControl).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CBool(process.Invoke(Editor, New Object() {New Message, keys}))
    End Function

    ' A double click on the character at a position of the body text.
    Private Sub DoubleClick(position As Integer)
        Dim box As RichTextBox = AllControls(Editor).OfType(Of RichTextBox).First()
        ' The point 2 pixels right of and below the top left of the character lies inside that
        ' character, so the double click lands on it.
        Dim at As Point = box.GetPositionFromCharIndex(position)
        Dim raise As MethodInfo = GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' OnMouseDoubleClick is raised directly with a click count of 2, with no real mouse input.
        raise.Invoke(box, New Object() {New MouseEventArgs(MouseButtons.Left, 2, at.X + 2, at.Y + 2, 0)})
    End Sub

    ' The common dialog (file, font, colour, print) a Mono dialog form stands for.
    Private Shared Function Owner(dlg As Form) As Object
        ' Reading the private owner field gives the FontDialog or ColorDialog object, so an answer
        ' can set the value that the dialog hands back before it presses OK.
        Return dlg.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
    End Function

    ' A document file as it loads into a fresh text control.
    Private Shared Function Reload(file As String, Optional type As StreamType = StreamType.InternalUnicodeFormat) As TextControl
        Dim host As New Form
        Dim tx As New TextControl
        host.Controls.Add(tx)
        tx.CreateControl()
        ' The stream type defaults to the Unicode internal format that the editor saves documents
        ' in; templates must be loaded with InternalFormat.
        tx.Load(file, type, New LoadSettings)
        Return tx
    End Function

    ''' <summary>
    ''' The first question on saving a new document; No saves a plain file, while Yes goes on to
    ''' AttachDocumentDialog.
    ''' </summary>
    Private Const AttachPrompt As String = "Attach Document: Would you like to attach this document to a project?"

    ' Save As for a plain document: not attached to a project, saved under the given name.
    Private Function SaveAs(name As String) As TextControl
        Dim file As String = IO.Path.Combine(_Data, name)
        ' Exactly two dialogs are expected: the attach question, answered No, and the file dialog,
        ' given the full path; the form's title then shows only the file name.
        Assert.Equal({AttachPrompt, "Save As"}, Click("FileSaveAs", Press("No"), PickFile(file)))
        Assert.Equal(name, _Form.Text)
        Return Reload(file)
    End Function

    ' ---- clicking commands and answering dialogs ------------------------------------------------------

    ''' <summary>
    ''' Opens the menus above the command's item in the form's bars (their Popup runs) and clicks it;
    ''' each modal dialog it opens gets the next answer, further ones are cancelled. Returns the
    ''' captions of the dialogs seen, in order.
    ''' </summary>
    Private Function Click(key As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim item As ToolStripItem = FindItem(key)
        ' FindItem gives Nothing for an unknown name, and the message names the key.
        Assert.True(item IsNot Nothing, "no item " & key)
        Return Answer(Sub()
                          Dim menus As New List(Of ToolStripDropDownItem)
                          Dim parent As ToolStripItem = item.OwnerItem
                          While parent IsNot Nothing
                              ' Inserting each owner at the front lists the menus outermost first,
                              ' so each one is opened before the menu nested in it.
                              menus.Insert(0, DirectCast(parent, ToolStripDropDownItem))
                              parent = parent.OwnerItem
                          End While
                          For Each menu As ToolStripDropDownItem In menus
                              ' Opening a menu runs its Popup handlers, which can enable or
                              ' disable items, so Enabled is only checked after every menu above
                              ' the item is open.
                              menu.ShowDropDown()
                          Next
                          Assert.True(item.Enabled, key & " is disabled")
                          item.PerformClick()
                          For Each menu As ToolStripDropDownItem In menus
                              menu.HideDropDown()
                          Next
                      End Sub, answers)
    End Function

    Private Function Answer(job As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        ' The overload with no label, for clicks; the label only prefixes the failure message.
        Return Answer(job, "", answers)
    End Function

    Private Function Answer(job As Action, label As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        _Seen.Clear()
        _Answers.Clear()
        For Each a As Action(Of Form) In answers
            _Answers.Enqueue(a)
        Next
        ' The job runs synchronously: a modal dialog it shows blocks here while the timer answers
        ' it, and later dialogs beyond the queued answers are cancelled.
        job()
        ' Pumping afterwards gives dialogs opened after the job returned a chance to be answered
        ' before the count is checked.
        Pump()
        ' Every queued answer must have met a dialog; otherwise the failure lists the captions
        ' that were seen.
        Assert.True(_Answers.Count = 0, label & " dialogs seen: " & String.Join(" | ", _Seen))
        ' A copy is returned because _Seen is cleared by the next call.
        Return New List(Of String)(_Seen)
    End Function

    Private Function FindItem(key As String) As ToolStripItem
        ' Bars are searched in this order and the first match wins, so a name used both in the
        ' menu and on a toolbar finds the menu item; each bar is a container whose ToolStrip
        ' children hold the items.
        For Each bar As Control In {_Form.umMainMenu, _Form.umMainToolbar, _Form.umHeaderFooterToolbar}
            For Each strip As ToolStrip In bar.Controls.OfType(Of ToolStrip)()
                Dim found As ToolStripItem = FindItem(strip.Items, key)
                If found IsNot Nothing Then Return found
            Next
        Next
        Return Nothing
    End Function

    Private Shared Function FindItem(items As ToolStripItemCollection, key As String) As ToolStripItem
        For Each item As ToolStripItem In items
            ' AndAlso binds tighter than OrElse, so an item matches when its name is the key and
            ' it is either not a drop-down or a drop-down with no children; a drop-down with
            ' children whose name is the key is searched into instead.
            If item.Name = key AndAlso Not TypeOf item Is ToolStripDropDownItem OrElse
               item.Name = key AndAlso DirectCast(item, ToolStripDropDownItem).DropDownItems.Count = 0 Then Return item
            Dim menu As ToolStripDropDownItem = TryCast(item, ToolStripDropDownItem)
            If menu IsNot Nothing Then
                Dim found As ToolStripItem = FindItem(menu.DropDownItems, key)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    Private Sub AnswerDialog(sender As Object, e As EventArgs)
        ' LastOrDefault picks the most recently opened modal form that is visible and not yet
        ' handled, that is the topmost dialog; the document form itself is not modal.
        Dim dlg As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not _Handled.ContainsKey(f))
        If dlg Is Nothing Then
            ' a dialog its answer left open is cancelled after a while
            Dim stuck As Form = _Handled.Keys.FirstOrDefault(Function(f) f.Visible AndAlso (Date.Now - _Handled(f)).TotalSeconds > 5)
            If stuck IsNot Nothing Then
                _Seen.Add("(left open: " & stuck.Text & ")")
                ' Date.MaxValue makes the elapsed time negative, so this dialog is never picked as
                ' stuck again.
                _Handled(stuck) = Date.MaxValue
                stuck.DialogResult = DialogResult.Cancel
            End If
            Return
        End If
        ' The dialog is recorded before its answer runs, because a tick that arrives while the
        ' answer is still running must not pick the same dialog again.
        _Handled(dlg) = Date.Now
        _Seen.Add(Describe(dlg))
        Try
            ' With no answer left the dialog is cancelled, so an unexpected dialog closes and
            ' shows up only as an extra caption in the result.
            If _Answers.Count > 0 Then _Answers.Dequeue()(dlg) Else dlg.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            _Seen.Add("(answer failed: " & ex.Message & ")")
            ' A throwing answer, such as a wrong dialog type or a missing control, is noted and
            ' the dialog cancelled so the test cannot hang on it.
            dlg.DialogResult = DialogResult.Cancel
        End Try
    End Sub

    Private Shared Function Press(caption As String) As Action(Of Form)
        Return Sub(dlg As Form) Button(dlg, caption).PerformClick()
    End Function

    Private Shared Function Button(dlg As Form, caption As String) As Button
        ' The caption is compared without its & mnemonic marker and ignoring case, so "&Yes"
        ' matches "yes".
        Return AllControls(dlg).OfType(Of Button).First(Function(b) String.Equals(b.Text.Replace("&", ""), caption, StringComparison.OrdinalIgnoreCase))
    End Function

    ' A file dialog: types the full path into the file name box and presses Open or Save.
    Private Shared Function PickFile(file As String) As Action(Of Form)
        Return Sub(dlg As Form)
                   ' The file name box of the dialog is its editable combo box; typing a full path
                   ' into it makes the folder shown in the dialog irrelevant.
                   AllControls(dlg).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   AllControls(dlg).OfType(Of Button).First(Function(b) {"Open", "Save"}.Contains(b.Text.Replace("&", ""))).PerformClick()
               End Sub
    End Function

    ' A margin's box in the page setup dialog.
    Private Shared Function MarginBox(dlg As Form, side As String) As TextBox
        ' The page setup dialog's margin boxes are found by name, as textbox_left, textbox_top and
        ' so on.
        Return AllControls(dlg).OfType(Of TextBox).First(Function(b) b.Name = "textbox_" & side)
    End Function

    ' A dialog of the program: the answer works on it as its own type.
    Private Shared Function Dialog(Of T As Form)(answer As Action(Of T)) As Action(Of Form)
        ' DirectCast throws when the dialog is of another type; the timer catches that, notes the
        ' failure and cancels the dialog.
        Return Sub(dlg As Form) answer(DirectCast(dlg, T))
    End Function

    ' The PDF files the CUPS-PDF printer has written for this user.
    Private Shared Function PrintedFiles() As Integer
        ' The home folder is the sixth colon-separated field of the current user's line in
        ' /etc/passwd, taken from there and not from HOME; First throws when the user has no line.
        Dim home As String = IO.File.ReadAllLines("/etc/passwd").Select(Function(l) l.Split(":"c)).First(Function(f) f(0) = Environment.UserName)(5)
        Dim folder As String = IO.Path.Combine(home, "PDF")
        ' A missing PDF folder counts as no files, so the first print can still be detected.
        Return If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf").Length, 0)
    End Function

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' Polls every 100 ms and fails after 20 seconds; the sleep blocks the UI thread, so a
        ' condition that needs messages processed must pump them itself.
        Do Until condition()
            Assert.True(waited.Elapsed.TotalSeconds < 20, "timed out")
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Private Shared Function Field(Of T As Control)(dlg As Form, Optional index As Integer = 0) As T
        ' The index counts only controls of type T, in the depth-first order of AllControls.
        Return AllControls(dlg).OfType(Of T).ElementAt(index)
    End Function

    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        ' Depth first, each control before its children, in the order of each Controls collection.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' ---- File ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub SaveAsSaveOpenAndCloseWithTheSavePrompt()
        ' The euro sign, the dash and the accented letters check that non-ASCII text survives
        ' saving and loading.
        Type("Dear customer, € — ü ő")
        Click("FormatListStyleFormat6")
        ' Bullet format 6 shows in plain text as a bullet and a tab before the paragraph.
        Const Letter As String = "•" & vbTab & "Dear customer, € — ü ő"
        Assert.Contains(Letter, BodyText(SaveAs("letter.doc")))
        Assert.False(Editor.IsDirty)

        Type(" thank you.")
        ' A document that already has a name saves with no dialog at all.
        Assert.Empty(Click("FileSave"))
        Assert.Contains("thank you.", BodyText(Reload(IO.Path.Combine(_Data, "letter.doc"))))

        Type(" Regards")
        ' With unsaved changes Close asks, naming the file; Yes saves and then closes, so "
        ' Regards" is in the file reopened below.
        Assert.Equal({"Save Changes - letter.doc: Would you like to save your changes?"}, Click("FileClose", Press("Yes")))
        Assert.False(_Form.Visible)

        Open(New DocumentForm())
        Assert.Equal({"Open"}, Click("FileOpenDocument", PickFile(IO.Path.Combine(_Data, "letter.doc"))))
        Assert.Equal("letter.doc", _Form.Text)
        ' The reopened document holds all three pieces of typed text in order.
        Assert.Contains(Letter & " thank you. Regards", BodyText(Editor))
    End Sub


    <Fact>
    Public Sub FirstSaveAttachesTheDocumentToAProject()
        Type("Site visit notes")
        Dim chosen As String = IO.Path.Combine(_Data, "notes.doc")

        ' Three dialogs in order: the attach question answered Yes, project 2 chosen in
        ' AttachDocumentDialog, and then the file dialog.
        Dim seen = Click("FileSave", Press("Yes"), Dialog(Of AttachDocumentDialog)(Sub(d)
                                                                                    d.uxTIProject.Value = 2
                                                                                    d.uxAcceptButton.PerformClick()
                                                                                End Sub), PickFile(chosen))

        Assert.Equal(AttachPrompt, seen(0))
        Assert.Equal(3, seen.Count)
        ' The document is filed under Associated Documents in a folder named by the project id, so
        ' the chosen path in the data folder ends up as Associated Documents/2/notes.doc.
        Dim filed As String = IO.Path.Combine(_Data, "Associated Documents", "2", "notes.doc")
        Assert.Contains("Site visit notes", BodyText(Reload(filed)))
        ' The row's columns are joined with "|"; -1 is True as VB stores it, and InvoiceID 0 means
        ' no invoice.
        Assert.Equal("-1|2|0|" & filed & "|Attached by BRIROTEC Word",
                     Sqlite(BackendFile, "SELECT IsBRIROTECDoc, ProjectID, InvoiceID, File, Description FROM tblDocuments;"))
        Assert.Equal("notes.doc", _Form.Text)

        ' Saved straight into the folder offered for the project.
        filed = IO.Path.Combine(_Data, "Associated Documents", "1", "visit.doc")
        Assert.Equal(3, Click("FileSaveAs", Press("Yes"), Dialog(Of AttachDocumentDialog)(Sub(d)
                                                                                           d.uxTIProject.Value = 1
                                                                                           d.uxAcceptButton.PerformClick()
                                                                                       End Sub), PickFile(filed)).Count)
        Assert.Contains("Site visit notes", BodyText(Reload(filed)))
        ' Only one row belongs to project 1, the one this Save As added.
        Assert.Equal("1|" & filed, Sqlite(BackendFile, "SELECT ProjectID, File FROM tblDocuments WHERE ProjectID = 1;"))
    End Sub

    <Fact>
    Public Sub NewTemplateAndSaveAsTemplate()
        ' A new template opens with no dialog and shows the template panel used for database
        ' fields.
        Assert.Empty(Click("FileNewTemplate"))
        Assert.True(Editor.IsTemplate)
        Assert.True(_Form.uxTemplatePanel.Visible)
        Type("Quote by ")
        ' Adds one database field, which must survive as a text field in the saved template.
        Editor.InsertDatabaseField("CompanyName")

        Assert.Equal({"Save As Template"}, Click("SaveDocAsTemplate", Dialog(Of SaveTemplateDialog)(Sub(d)
                                                                                          d.uxTemplateDescription.Text = "Price quote"
                                                                                          d.uxTemplateName.Text = "quote"
                                                                                          ' The template type is stored as the index picked in
                                                                                          ' this list, 3 here.
                                                                                          d.uxTemplateType.SelectedIndex = 3
                                                                                          d.uxAcceptButton.PerformClick()
                                                                                      End Sub)))
        ' The name "quote" gets the .ptt extension and lands in the Templates folder of the data
        ' folder.
        Dim file As String = IO.Path.Combine(_Data, "MidaRix Support", "Templates", "quote.ptt")
        Assert.Equal("Price quote|quote.ptt|3", Sqlite(BackendFile, "SELECT Description, FileName, Type FROM tblTemplates WHERE FileName = 'quote.ptt';"))
        Type(" on request")
        ' Once saved as a template, Save rewrites the same file with no dialog.
        Assert.Empty(Click("FileSave"))
        ' Templates are read back in InternalFormat, not in the Unicode format used for documents.
        Dim saved As TextControl = Reload(file, StreamType.InternalFormat)
        Assert.Contains("Quote by ", BodyText(saved))
        Assert.Contains(" on request", BodyText(saved))
        Assert.Equal(1, saved.TextFields.Count)
    End Sub

    <Fact>
    Public Sub ExportPdfPageSetupPrintPreviewAndPrint()
        Type("A page to print")
        Dim pdf As String = IO.Path.Combine(_Data, "page.pdf")
        Click("FileExportPDF", PickFile(pdf))
        ' "%PDF" is the signature every PDF file starts with.
        Assert.Equal("%PDF", IO.File.ReadAllText(pdf).Substring(0, 4))

        Click("FilePageSetup", Sub(d)
                                   AllControls(d).OfType(Of RadioButton).First(Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True
                                   Press("OK")(d)
                               End Sub)
        ' Sizes are in hundredths of an inch: landscape letter paper is 11 by 8.5 inches, which
        ' gives 1100 by 850.
        Assert.Equal(New Size(1100, 850), Editor.PageSize)
        ' Margins left alone are kept as shown and a changed one as entered, in a metric region and not.
        For Each culture As String In {"de-DE", "en-US"}
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
            ' RegionInfo keeps the current region in a private static field; clearing it makes the
            ' region follow the culture just set, so the dialog sees de-DE as a metric region and
            ' en-US as not.
            GetType(Globalization.RegionInfo).GetField("currentRegion", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
            Dim shown As String = Nothing, kept As String = Nothing
            Click("FilePageSetup", Sub(d)
                                       shown = MarginBox(d, "top").Text
                                       MarginBox(d, "left").Text = "30"
                                       Press("OK")(d)
                                   End Sub)
            Click("FilePageSetup", Sub(d)
                                       kept = MarginBox(d, "left").Text & " " & MarginBox(d, "top").Text
                                       Press("OK")(d)
                                   End Sub)
            ' A changed margin comes back exactly as typed and an untouched one as it was first
            ' shown, so showing and reading the values does not drift the margins in either kind
            ' of region.
            Assert.Equal("30 " & shown, kept)
        Next

        ' An unsaved document is titled "(untitled)" in the preview; the answer just closes it.
        Assert.Equal({"Print Preview - (untitled)"}, Click("FilePrintPreview", Sub(d) d.Close()))

        Dim printed As Integer = PrintedFiles()
        Assert.Equal({"Print"}, Click("FilePrint", Press("OK")))
        ' The print counts as done once the PDF folder holds more PDF files than before the print.
        WaitFor(Function() PrintedFiles() > printed)
    End Sub

    ' ---- Edit ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub EditCommands()
        Type("Hello world")
        Click("EditSelectAll")
        Assert.Equal("Hello world", Editor.Selection.Text)
        Click("EditCopy")
        ' Copy first puts the text on the clipboard, then Cut empties the body, so two pastes give
        ' the text twice.
        Click("EditCut")
        Assert.Equal("", BodyText(Editor).Trim())
        Click("EditPaste")
        Click("EditPaste")
        Assert.Equal("Hello worldHello world", BodyText(Editor).Trim())
        ' Undo takes back only the second paste.
        Click("EditUndo")
        Assert.Equal("Hello world", BodyText(Editor).Trim())
        Click("EditRedo")
        Assert.Equal("Hello worldHello world", BodyText(Editor).Trim())
        Click("EditSelectAll")
        Click("EditDelete")
        Type("Hello world, sign here: ")
        ' The field is added at the caret, which is at the end after Type.
        Editor.TextFields.Add(New TextField With {.Name = "signature", .Text = "[name]"})

        SelectText("here: [name]")
        ' Deleting a selection that covers the field removes the field as well as its text.
        Click("EditDelete")
        Assert.Equal(0, Editor.TextFields.Count)
        Click("EditFind", Sub(d)
                              Field(Of TextBox)(d).Text = "world"
                              ' Find Next selects the first match after the caret, the only
                              ' "world" in the text.
                              Press("Find Next")(d)
                              Press("Close")(d)
                          End Sub)
        Assert.Equal("world", Editor.Selection.Text)
        Click("EditFindReplace", Sub(d)
                                     Field(Of TextBox)(d, 0).Text = "world"
                                     Field(Of TextBox)(d, 1).Text = "there"
                                     Press("Replace All")(d)
                                     Press("Close")(d)
                                 End Sub)
        ' Tracing the text: "Hello world, sign here: [name]" loses "here: [name]", and Replace All
        ' makes "world" into "there", leaving "Hello there, sign " before Trim.
        Assert.Equal("Hello there, sign", BodyText(SaveAs("edit.doc")).Trim())
    End Sub

    ' ---- View ---------------------------------------------------------------------------------------

    <Fact>
    Public Sub ViewCommands()
        Click("ViewNormalLayout")
        Assert.Equal(ViewMode.Normal, Editor.ViewMode)
        Click("ViewPageLayout")
        Assert.Equal(ViewMode.PageView, Editor.ViewMode)
        Click("ViewStatusbar")
        ' The status bar and ruler bar start visible, so one click on each hides it.
        Assert.False(Editor.StatusBar.Visible)
        Click("ViewRulerbar")
        Assert.False(Editor.RulerBar.Visible)
        ' the text is shown at the zoom, the document keeps its sizes
        Type("Zoomed text")
        Dim box As RichTextBox = AllControls(Editor).OfType(Of RichTextBox).First()
        ' The pixel width of "Zoomed", the first six characters, measured on the screen.
        Dim width As Func(Of Integer) = Function() box.GetPositionFromCharIndex(6).X - box.GetPositionFromCharIndex(0).X
        Dim shown As Integer = width()
        Dim data As Byte() = Nothing
        Editor.Save(data, BinaryStreamType.InternalFormat)
        ' Collects the distinct RTF \fs font size tokens (in half-points) from the saved document,
        ' so the sizes before zooming can be compared with those in the saved file.
        Dim sizes As Func(Of String, String) = Function(xml) String.Join(" ", Text.RegularExpressions.Regex.Matches(xml, "\\fs\d+").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Value).Distinct())
        Dim real As String = sizes(Text.Encoding.UTF8.GetString(data))
        For Each zoom As Integer In {25, 50, 75, 100, 150, 200, 300}
            Click("ViewZoom" & zoom)
            Assert.Equal(zoom, Editor.ZoomFactor)
        Next
        ' The last zoom is 300 and the width was measured at the start, so it must be about three
        ' times as wide: for 40 pixels, between 100 and 140.
        Assert.InRange(width(), shown * 5 \ 2, shown * 7 \ 2)
        Click("ViewZoomPageWidth")
        Assert.True(Editor.IsZoomedPageWidth)
        ' Page width zoom takes the control width less 100 over the 850 page width, as a
        ' percentage: a control 950 wide gives (950 - 100) * 100 \ 850 = 100.
        Assert.Equal((Editor.Width - 100) * 100 \ 850, Editor.ZoomFactor)
        Click("ViewZoomWholePage")
        Assert.True(Editor.IsZoomedWholePage)

        Click("ViewHeadersFooters")
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.Header))
        Assert.True(_Form.umHeaderFooterToolbar.Visible)
        ' With the header active, the text goes into the header and not into the body.
        Editor.Selection.Text = "Letterhead"
        Click("ViewHeadersFooters")
        Assert.False(Editor.IsHeaderFooterActive)
        Assert.False(_Form.umHeaderFooterToolbar.Visible)
        Type("Body")
        Dim saved As TextControl = SaveAs("view.doc")
        Assert.Equal("Letterhead", PartText(saved.HeadersAndFooters.GetItem(HeaderFooterType.Header)))
        ' Zooming changes only the view: the saved font sizes are the ones from before the zoom.
        Assert.Equal(real, sizes(IO.File.ReadAllText(IO.Path.Combine(_Data, "view.doc"))))
    End Sub

    ' ---- Insert -------------------------------------------------------------------------------------

    <Fact>
    Public Sub InsertCommands()
        Dim part As String = MakeDocument("part.doc", "Inserted paragraph")
        Type("Start ")
        ' InsertFile puts the other document's text at the caret, right after "Start ".
        Assert.Equal({"Open"}, Click("InsertFile", PickFile(part)))
        Assert.Contains("Start Inserted paragraph", BodyText(Editor))
        Type(" ")
        Assert.Equal({"Open"}, Click("InsertImage", PickFile(MakePicture())))
        Type(" ")
        Click("InsertTextFrame")
        Dim line As Integer = Editor.InputPosition.Line
        ' Typing key by key inside the new frame lets its narrow width wrap the words onto further
        ' lines.
        TypeKeys("Framed words wrap in the frame")
        Assert.True(Editor.InputPosition.Line > line, "not laid out in the frame")
        ' Moves the caret back to the end of the body, out of the frame.
        Type("")
        Dim pages As Integer = Editor.Pages
        Click("InsertPageBreak")
        Assert.Equal(pages + 1, Editor.Pages)
        Type("Dated ")
        Click("InsertAutoTextAuto8")
        Type(" at ")
        Click("InsertAutoTextAuto9")
        Type(" or ")
        Click("InsertAutoTextAuto4")
        Click("InsertField")
        Assert.Equal(1, Editor.TextFields.Count)
        ' Auto text 8 gives the long date; the asserts expect no text field from the auto texts,
        ' so InsertField adds the only one.
        Assert.Contains("Dated " & Date.Now.ToLongDateString & " at ", BodyText(Editor))

        Click("ViewHeadersFooters")
        For Each auto As Integer In {1, 3, 5, 6, 7}
            ' Each auto text is preceded by " |", so the header reads as a list of the values
            ' produced.
            Editor.Selection.Text = " |"
            Assert.Empty(Click("InsertAutoTextAuto" & auto))
        Next
        SaveAs("insert.doc")
        ' the file name and path fields take the name when the document is printed
        Assert.Equal({"Print Preview - insert.doc"}, Click("FilePrintPreview", Sub(d) d.Close()))
        Assert.Empty(Click("FileSave"))
        Dim saved As TextControl = Reload(IO.Path.Combine(_Data, "insert.doc"))
        ' Traced from the header text: auto text 1 gives "- 1 -", 3 gives the page number 1, 5 the
        ' file name, 6 the full path and 7 the page count 2, which comes from the page break.
        Assert.Equal(" |- 1 - |1 |insert.doc |" & IO.Path.Combine(_Data, "insert.doc") & " |2",
                     PartText(saved.HeadersAndFooters.GetItem(HeaderFooterType.Header)))
        Dim xml As String = IO.File.ReadAllText(IO.Path.Combine(_Data, "insert.doc"))
        Assert.Contains("<Image ", xml)
        Assert.Contains("text=""Framed words wrap in the frame """, xml)
        ' Putting the caret at "Framed" lets TextFrames.GetItem find the frame at the caret in the
        ' reloaded document.
        saved.Selection = New Selection(BodyText(saved).Replace(vbCrLf, vbLf).IndexOf("Framed"), 0)
        Assert.NotNull(saved.TextFrames.GetItem)
        Assert.Equal(2, saved.Pages)
        ' Only the body field is counted; the header's auto texts are not among the body's text
        ' fields.
        Assert.Equal(1, saved.TextFields.Count)
    End Sub

    ' ---- Format -------------------------------------------------------------------------------------

    <Fact>
    Public Sub FormatCommands()
        Type("First point")
        Click("FormatListStyleFormat1")
        Click("FormatListStyleIncreaseLevel")
        ' Increasing the level of a numbered list moves it to level 2 and switches it to letters.
        Assert.Equal(2, Editor.Selection.ListFormat.Level)
        Assert.Equal(NumberFormat.Letters, Editor.Selection.ListFormat.NumberFormat)
        Click("FormatListStyleDecreaseLevel")
        Assert.Equal(1, Editor.Selection.ListFormat.Level)
        For n As Integer = 2 To 6
            Click("FormatListStyleFormat" & n)
            Assert.Equal(n, Editor.FormatListStyle)
            ' Whatever format is picked, no capital Roman numbering appears in the text.
            Assert.DoesNotContain("II", BodyText(Editor))
        Next
        Click("FormatListStyleAttributes", Sub(d)
                                                Field(Of ComboBox)(d, 0).SelectedIndex = 2
                                                Field(Of ComboBox)(d, 1).SelectedIndex = 3
                                                Press("OK")(d)
                                            End Sub)
        Assert.Equal(5, Editor.FormatListStyle)
        ' The attribute choices at indexes 2 and 3 give list style 5, shown as lower-case Roman
        ' numbers with ")" and a tab.
        Assert.StartsWith("i)" & vbTab & "First", BodyText(Editor))
        Click("InsertImage", PickFile(MakePicture()))
        ' The image sits just before the caret, so a one-character selection ending at the caret
        ' covers it.
        Editor.Selection = New Selection(Editor.Selection.Start - 1, 1)
        Click("FormatImage", Press("OK"))

        SelectText("First")
        Click("FormatCharacter", Sub(d)
                                     ' Setting the Font on the dialog object is what the dialog
                                     ' returns after OK.
                                     DirectCast(Owner(d), FontDialog).Font = New Font(FontFamily.GenericSerif, 14, FontStyle.Bold)
                                     Press("OK")(d)
                                 End Sub)
        Assert.True(Editor.Selection.Bold)
        Click("FormatTextColor", Sub(d)
                                     DirectCast(Owner(d), ColorDialog).Color = Color.Red
                                     Press("OK")(d)
                                 End Sub)
        Assert.Equal(Color.Red.ToArgb, Editor.Selection.ForeColor.ToArgb)
        Click("FormatTextHighlightColor", Sub(d)
                                              DirectCast(Owner(d), ColorDialog).Color = Color.Yellow
                                              Press("OK")(d)
                                          End Sub)
        Assert.Equal(Color.Yellow.ToArgb, Editor.Selection.TextBackColor.ToArgb)
        Click("FormatParagraph", Sub(d)
                                     Field(Of ComboBox)(d).SelectedIndex = 2
                                     Field(Of NumericUpDown)(d).Value = 0.5D
                                     Press("OK")(d)
                                 End Sub)
        Click("FormatTabs", Sub(d)
                                Field(Of TextBox)(d).Text = "1.5"
                                Press("OK")(d)
                            End Sub)
        Click("FormatStyles", Sub(d)
                                  Field(Of ComboBox)(d).SelectedIndex = 2
                                  Press("OK")(d)
                              End Sub)
        Click("FormatHeadersFooters", Dialog(Of HeadersFootersDialog)(Sub(d)
                                                                          d.uxHeader.Value = 1
                                                                          d.uxAcceptButton.PerformClick()
                                                                      End Sub))

        Dim saved As TextControl = SaveAs("format.doc")
        Dim xml As String = IO.File.ReadAllText(IO.Path.Combine(_Data, "format.doc"))
        Assert.Contains("\b", xml)
        Assert.Contains("\cf1", xml)
        ' HorizontalAlignment.Center is 2, and the centred paragraph is written as :2 at the end
        ' of the alignments.
        Assert.Contains(":" & CInt(HorizontalAlignment.Center) & "</Alignments>", xml)
        ' 1440 twips is one inch, the header distance set to 1 in the dialog.
        Assert.Equal(1440, saved.HeadersAndFooters.GetItem(HeaderFooterType.Header).Distance)
        Assert.Equal(ListType.Numbered, saved.Selection.ListFormat.Type)
        Assert.StartsWith("i)" & vbTab & "First point", BodyText(saved))
        Assert.Contains("<Paragraphs>0:48,0,0,144</Paragraphs>", xml)
        ' 720 twips, half an inch.
        Assert.Equal(720, saved.Selection.ListFormat.LeftIndent)
        ' "i)" and the tab take positions 0 to 2, so start 3 and length 5 select "First", which
        ' must still carry the yellow highlight.
        saved.Selection = New Selection(3, 5)
        Assert.Equal(Color.Yellow.ToArgb, saved.Selection.TextBackColor.ToArgb)
    End Sub

    ' Keys and mouse in the text.
    <Fact>
    Public Sub KeysAndDoubleClicks()
        Type("Bold words")
        SelectText("Bold")
        ' True means the editor took each shortcut itself; Ctrl+U gives a double underline.
        Assert.True(Key(Keys.Control Or Keys.B))
        Assert.True(Key(Keys.Control Or Keys.I))
        Assert.True(Key(Keys.Control Or Keys.U))
        Assert.True(Editor.Selection.Bold)
        Assert.True(Editor.Selection.Italic)
        Assert.Equal(FontUnderlineStyle.DoubleUnderlined, Editor.Selection.Underline)
        Editor.FormatListStyle = 1
        ' In a list, Tab raises the level and Shift+Tab lowers it again.
        Key(Keys.Tab)
        Assert.Equal(2, Editor.Selection.ListFormat.Level)
        Key(Keys.Shift Or Keys.Tab)
        Assert.Equal(1, Editor.Selection.ListFormat.Level)
        ' The label "Ctrl+P" prefixes the failure message when the Print dialog does not appear.
        Assert.Equal({"Print"}, Answer(Sub() Key(Keys.Control Or Keys.P), "Ctrl+P", Press("Cancel")))

        Type(" ")
        Click("InsertImage", PickFile(MakePicture()))
        ' The image is the character just before the caret; a width of 2 set in its dialog is
        ' saved as 2880 twips, checked at the end of the test.
        Assert.Equal({"Image"}, Answer(Sub() DoubleClick(Editor.Selection.Start - 1), "image", Sub(d)
                                                                                          Field(Of NumericUpDown)(d).Value = 2
                                                                                          Press("OK")(d)
                                                                                      End Sub))
        Type(" ")
        Click("InsertTextFrame")
        ' The new frame is at the caret, so a double click there opens the frame dialog.
        Assert.Equal({"Text Frame"}, Answer(Sub() DoubleClick(Editor.Selection.Start), "frame", Press("Cancel")))

        SaveAs("keys.doc")
        Dim xml As String = IO.File.ReadAllText(IO.Path.Combine(_Data, "keys.doc"))
        Assert.Contains("\b", xml)
        Assert.Contains("\i", xml)
        Assert.Contains("width=""2880""", xml)
    End Sub

    ' ---- Table --------------------------------------------------------------------------------------

    <Fact>
    Public Sub TableCommands()
        Type("Prices")
        Click("TableInsertTable", Dialog(Of InsertTableDialog)(Sub(d)
                                                                   d.uxRows.Value = 1
                                                                   d.uxColumns.Value = 3
                                                                   d.uxAcceptButton.PerformClick()
                                                               End Sub))
        Dim table As Table = Editor.Tables.GetItem
        Assert.Equal(3, table.Columns.Count)
        ' The caret is in the first cell after inserting the table.
        Editor.Selection.Text = "Item"
        ' text typed in the last cell is the table's; Tab there adds a row
        Editor.Selection = New Selection(Editor.TextChars.Count - 1, 0)
        Editor.Selection.Text = "Total"
        ' Tab in the last cell adds a row and returns True because the editor handled the key.
        Assert.True(Key(Keys.Tab))
        Assert.Equal(2, table.Rows.Count)
        SelectText("Item")
        Click("TableInsertRows", Dialog(Of InsertTableColumnRowDialog)(Sub(d)
                                                                           d.uxValue.Value = 2
                                                                           d.uxAfter.Checked = True
                                                                           d.uxAcceptButton.PerformClick()
                                                                       End Sub))
        ' Two rows added after the first row give four: the first row, the two new ones, and the
        ' row Tab added.
        Assert.Equal(4, table.Rows.Count)
        Click("TableInsertColumns", Dialog(Of InsertTableColumnRowDialog)(Sub(d)
                                                                              d.uxValue.Value = 1
                                                                              d.uxAcceptButton.PerformClick()
                                                                          End Sub))
        ' One column added to three gives four.
        Assert.Equal(4, table.Columns.Count)
        SelectText("Item")
        Click("TableSelectCell")
        Assert.Equal("Item", Editor.Selection.Text)
        Click("TableSelectRow")
        ' A selected row's text is its cells joined by tabs.
        Assert.StartsWith("Item" & vbTab, Editor.Selection.Text)
        Click("TableSelectTable")
        Assert.Contains("Total", Editor.Selection.Text)
        ' Collapsing the selection keeps the caret in the first row, so the deletes below work on
        ' it.
        Editor.Selection = New Selection(Editor.Selection.Start, 0)
        Click("TableGridLines")
        Assert.False(Editor.Tables.GridLines)
        Click("TableProperties", Sub(d)
                                     Field(Of NumericUpDown)(d).Value = 2
                                     Press("OK")(d)
                                 End Sub)
        ' A width of 2 in the properties dialog is stored as 2880 twips, two inches.
        Assert.Equal(2880, table.Columns.GetItem.Width)
        Click("TableDeleteRows")
        Assert.Equal(3, table.Rows.Count)
        Click("TableDeleteColumns")
        Assert.Equal(3, table.Columns.Count)

        ' the first row went with Delete Rows: three empty rows of three cells are left
        Assert.Equal("Prices" & vbLf & String.Concat(Enumerable.Repeat(vbTab & vbTab & vbLf, 3)), BodyText(SaveAs("table.doc")).Replace(vbCrLf, vbLf))
        Assert.Contains("<Table ", IO.File.ReadAllText(IO.Path.Combine(_Data, "table.doc")))
        Editor.Selection = New Selection(Editor.TextChars.Count - 1, 0)
        Editor.Selection.Text = "Sum"
        Click("TableDeleteTable")
        Assert.Null(Editor.Tables.GetItem)
        ' Deleting the table removes all its rows, even with text typed in a cell, leaving only
        ' the "Prices" paragraph.
        Assert.Equal("Prices" & vbLf, BodyText(Editor).Replace(vbCrLf, vbLf))
    End Sub

    ' ---- Header/footer toolbar ----------------------------------------------------------------------

    <Fact>
    Public Sub HeaderFooterToolbar()
        Click("ViewHeadersFooters")
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.Header))
        Click("HeaderFooterNext")
        ' In a document without a different first page, Next moves from the header to the footer,
        ' Previous back, and Switch toggles between them.
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.Footer))
        Click("HeaderFooterPrevious")
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.Header))
        Click("HeaderFooterSwitch")
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.Footer))
        Click("HeaderFooterClose")
        Assert.False(Editor.IsHeaderFooterActive)

        ' A different first page: its header comes first, Next goes on to its footer.
        Open(New DocumentForm())
        Type("Body")
        Click("FormatHeadersFooters", Dialog(Of HeadersFootersDialog)(Sub(d)
                                                                          d.uxFirstPageDifferent.Checked = True
                                                                          d.uxAcceptButton.PerformClick()
                                                                      End Sub))
        Click("ViewHeadersFooters")
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.FirstPageHeader))
        Click("HeaderFooterNext")
        Assert.True(Editor.IsHeaderFooterActive(HeaderFooterType.FirstPageFooter))
        ' Auto text 2 gives the "Page x of y" text, here in the first page footer.
        Click("InsertAutoTextAuto2")
        Click("HeaderFooterClose")
        Dim saved As TextControl = SaveAs("pages.doc")
        ' The expected text has two spaces before the page count.
        Assert.Equal("Page 1 of  1", PartText(saved.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter)).Trim())
    End Sub

    ' ---- Tools --------------------------------------------------------------------------------------

    <Fact>
    Public Sub ToolsCommands()
        Type("The sentnce is good news." & vbLf & "Last line")
        ' checking as you type marks the misspelt word on the screen, not in the document
        Dim box As RichTextBox = AllControls(Editor).OfType(Of RichTextBox).First()
        ' Screen point of character 4, where "sentnce" begins; the marking is looked for in the 40
        ' by 20 pixels from there.
        Dim at As Point = box.PointToScreen(box.GetPositionFromCharIndex(4))
        WaitFor(Function()
                    ' WaitFor sleeps the UI thread, so the condition pumps messages itself to let
                    ' the spell check paint.
                    Pump()
                    Using shot As New Bitmap(40, 20), g As Graphics = Graphics.FromImage(shot)
                        g.CopyFromScreen(at, Point.Empty, shot.Size)
                        ' Looks for any pure red pixel among the 800 pixels of the captured area,
                        ' scanning row by row.
                        Return Enumerable.Range(0, 800).Any(Function(i) shot.GetPixel(i Mod 40, i \ 40).ToArgb = Color.Red.ToArgb)
                    End Using
                End Function)
        SelectText("sentnce")
        Assert.Equal(FontUnderlineStyle.None, Editor.Selection.Underline)
        ' Two dialogs: the spell check, where Change takes the first suggestion, and the
        ' completion message closed with OK.
        Assert.Equal({"Spell Check", "Spell Check: The spelling check is complete."}, Click("ToolsSpellCheck", Press("Change"), Press("OK")))
        Assert.StartsWith("The sentence is good news.", BodyText(Editor))

        SelectText("good ")
        Dim listed() As String = Nothing
        Assert.Equal({"Thesaurus - good"}, Click("ToolsThesuarusCheck", Sub(d)
                                                                          ' The thesaurus dialog has exactly one list box,
                                                                          ' whose words are read before Replace is pressed.
                                                                          listed = AllControls(d).OfType(Of ListBox).Single().Items.Cast(Of String).ToArray()
                                                                          Press("Replace")(d)
                                                                      End Sub))
        ' words only, each once, no antonym
        Assert.Equal(listed.Distinct(), listed)
        Assert.DoesNotContain(listed, Function(w) w.Contains("(") OrElse w = "bad")
        ' Replace puts the chosen word in place of "good", so the sentence reads "bang-up news."
        Assert.Contains("The sentence is bang-up news.", BodyText(Editor))

        Dim counts As String = Nothing
        Click("ToolsDocumentStatistics", Dialog(Of DocumentStatisticsDialog)(Sub(d)
                                                                                   counts = String.Join(" ", {d.uxPages, d.uxWords, d.uxCharsWith, d.uxCharsWithout, d.uxParagraphs, d.uxLines}.Select(Function(l) l.Text))
                                                                                   d.Close()
                                                                               End Sub))
        Dim text As String = BodyText(Editor).Replace(vbCrLf, vbLf)
        Dim words As Integer = text.Split({" "c, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length
        Dim spaces As Integer = text.Count(Function(c) c = " "c)
        ' For "The sentence is bang-up news." and "Last line" on two lines, this gives 7 words and
        ' 5 spaces; the expected counts are 1 page, 7 words, characters with and without spaces
        ' one below and five below the plain text's length, then 2 paragraphs and 2 lines.
        Assert.Equal("1 " & words & " " & (text.Length - 1) & " " & (text.Length - 1 - spaces) & " 2 2", counts)
    End Sub

End Class
