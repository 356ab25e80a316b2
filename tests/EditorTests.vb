Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports BRIROTEC

' The editor's start modes (Common.Main): each test builds the DocumentForm the way Main does for its
' switch, on a demo database laid by the library, with the registry and Databases.xml a
' launcher install leaves. Message boxes are closed by a timer and counted: a clean start shows none.
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' Folder of this test's own demo database, made fresh by NewEditorDatabase; BackendFile and
    ''' MakeFile build their paths under it.
    ''' </summary>
    Private ReadOnly _Data As String
    ''' <summary>
    ''' Caption of each message box the timer has closed, in order; Shown asserts it is still empty,
    ''' so any box raised while a form starts fails the test.
    ''' </summary>
    Private ReadOnly _Boxes As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer, so its Tick runs on the UI thread, and only while messages are
    ''' pumped: by DoEvents in Shown and the wait loop, or by a message box's own modal loop.
    ''' </summary>
    Private ReadOnly _Closer As New Timer With {.Interval = 100}
    Private _Form As DocumentForm

    Public Sub New()
        _Data = NewEditorDatabase()

        ' Started in the constructor, so every form a test builds is covered.
        AddHandler _Closer.Tick, AddressOf CloseMessageBoxes
        _Closer.Start()
    End Sub

    ''' <summary>
    ''' The timer goes first so that no tick runs against a disposed form; Common.Template is reset
    ''' because it is shared and would carry over into the next test; the two XML files beside the
    ''' exe are the ones the startup path writes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _Closer.Dispose()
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

    ''' <summary>
    ''' Closes at most one box per tick: closing a form changes Application.OpenForms, so the loop
    ''' stops before enumerating it further. A box opened behind another is taken by a later tick.
    ''' </summary>
    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each open As Form In Application.OpenForms
            If open.GetType().Name = "MessageBoxForm" Then
                _Boxes.Add(open.Text)
                open.Close()
                Exit For
            End If
        Next
    End Sub

    ' A document and a template (with two database fields) as the editor saves them.
    Private Function MakeFile(name As String, template As Boolean) As String
        Dim file As String
        ' The control sits on a shown form while the text is written and saved.
        Using host As New Form, tx As New TXTextControl.TextControl
            host.Controls.Add(tx)
            host.Show()
            If template Then
                file = IO.Path.Combine(_Data, "MidaRix Support", "Templates", name)
                tx.Selection.Text = "Contract for "
                ' Fields follow the editor's naming: name "dbf_" plus the field key, text the key
                ' in «». The field goes in at the current selection.
                tx.TextFields.Add(New TXTextControl.TextField With {.Name = "dbf_ProjectSiteAddress", .Text = "«ProjectSiteAddress»"})
                ' Moves the caret past the field, so " by " lands after it rather than in front of
                ' it.
                tx.Selection = New TXTextControl.Selection(tx.TextChars.Count, 0)
                tx.Selection.Text = " by "
                tx.TextFields.Add(New TXTextControl.TextField With {.Name = "dbf_CompanyName", .Text = "«CompanyName»"})
                ' Templates are saved in InternalFormat under MidaRix Support\Templates, documents
                ' in InternalUnicodeFormat in the data folder; each test opens the file with the
                ' matching stream type.
                tx.Save(file, TXTextControl.StreamType.InternalFormat)
            Else
                file = IO.Path.Combine(_Data, name)
                tx.Selection.Text = "Hello from a document."
                tx.Save(file, TXTextControl.StreamType.InternalUnicodeFormat)
            End If
        End Using
        Return file
    End Function

    Private Function Shown(form As DocumentForm) As DocumentForm
        _Form = form
        ' Pumps pending messages so the form's load and show events, and any box they raise, have
        ' run before the checks.
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
        Assert.True(form.Visible)
        Assert.True(form.umMainMenu.Visible)
        Assert.True(form.umMainToolbar.Visible)
        Assert.Empty(_Boxes)
        Return form
    End Function

    Private Function BodyText(form As DocumentForm) As String
        Dim text As String = Nothing
        ' Plain text holds each field as its visible text, so Contains can check merged or
        ' unmerged field values.
        form.uxTextControl.Save(text, TXTextControl.StringStreamType.PlainText)
        Return text
    End Function

    ' What /ReadXML reads: Common.pReadXML on the Startup.xml that QUANEVEL writes beside the exe.
    Private Function ReadStartupXml(midaRix As QUANEVEL.VBAMidaRix) As TemplateData
        midaRix.CreateXMLFile(BinPath)
        ' pReadXML is a non-public Shared member of BRIROTEC.Common, so it is found by reflection
        ' and invoked with no instance and no arguments.
        Dim read As MethodInfo = GetType(DocumentForm).Assembly.GetType("BRIROTEC.Common").GetMethod("pReadXML", BindingFlags.NonPublic Or BindingFlags.Static)
        Return CType(read.Invoke(Nothing, Nothing), TemplateData)
    End Function

    <Fact>
    Public Sub NoSwitchOpensABlankDocument()
        Dim form As DocumentForm = Shown(New DocumentForm())

        Assert.Equal("(untitled)", form.Text)
        Assert.True(form.uxTextControl.IsNew)
        Assert.False(form.uxTemplatePanel.Visible)
        Assert.Equal(BackendFile, form.uxTIDatabase.SelectedValue)
        ' Employee 1 may edit templates, so the template commands stay.
        Assert.NotEqual(Janus.Windows.UI.InheritableBoolean.False, form.umFileNewTemplate.Visible)
    End Sub

    <Fact>
    Public Sub TemplateCommandsAreHiddenFromUsersWhoMayNotEditTemplates()
        ' Same database, but the editor's user is employee 2, unlike the employee 1 of the other
        ' tests.
        SetEditorUser(_Data, 2)
        Dim form As DocumentForm = Shown(New DocumentForm())

        ' Compared with False, not just "not True", so a command left at Default would fail.
        Assert.Equal(Janus.Windows.UI.InheritableBoolean.False, form.umFileNewTemplate.Visible)
        Assert.Equal(Janus.Windows.UI.InheritableBoolean.False, form.umFileOpenTemplate.Visible)
        Assert.Equal(Janus.Windows.UI.InheritableBoolean.False, form.umFileTemplateManager.Visible)
    End Sub

    <Fact>
    Public Sub NewTemplateShowsTheTemplatePanel()
        Dim form As DocumentForm = Shown(New DocumentForm(True))

        Assert.True(form.uxTemplatePanel.Visible)
        Assert.True(form.uxTextControl.IsTemplate)
        ' The panel lists the demo database's fields and its two projects.
        Assert.Single(form.ucDatabaseDataset.DatabaseFields.Select("FieldKey = 'CompanyName'"))
        ' Two projects is the demo database's count.
        Assert.Equal(2, form.ucDatabaseDataset.ProjectList.Rows.Count)
    End Sub

    <Fact>
    Public Sub OpenDocumentLoadsTheDocument()
        Dim file As String = MakeFile("letter.doc", False)

        Dim form As DocumentForm = Shown(New DocumentForm(file, TXTextControl.StreamType.InternalUnicodeFormat))

        Assert.Equal("letter.doc", form.Text)
        Assert.Contains("Hello from a document.", BodyText(form))
        Assert.False(form.uxTextControl.IsTemplate)
        Assert.False(form.uxTemplatePanel.Visible)
    End Sub

    <Fact>
    Public Sub OpenTemplateLoadsTheTemplateWithItsPanel()
        Dim file As String = MakeFile("contract.ptt", True)

        Dim form As DocumentForm = Shown(New DocumentForm(file, TXTextControl.StreamType.InternalFormat))

        Assert.Equal("contract.ptt", form.Text)
        Assert.True(form.uxTextControl.IsTemplate)
        Assert.True(form.uxTemplatePanel.Visible)
        Assert.Equal(2, form.uxTextControl.TextFields.Count)
    End Sub

    <Fact>
    Public Sub ReadXmlOpensTheDocumentStartupXmlNames()
        Dim file As String = MakeFile("letter.doc", False)
        ' The settings round-trip through Startup.xml, so this checks that OpenDocument and
        ' FileToOpen survive writing and reading.
        Dim data As TemplateData = ReadStartupXml(New QUANEVEL.VBAMidaRix With {.OpenDocument = True, .FileToOpen = file})

        Assert.True(data.OpenDocument)
        Assert.False(data.CreateReport)
        Dim form As DocumentForm = Shown(New DocumentForm(data.FileToOpen, TXTextControl.StreamType.InternalUnicodeFormat))
        Assert.Equal("letter.doc", form.Text)
    End Sub

    ' The front end's way in: QUANEVEL's StartMidaRix writes Startup.xml and starts MidaRix.exe /ReadXML,
    ' whose Common.Main merges the template, saves the report and files it with the project.
    <Fact>
    Public Sub StartMidaRixCreatesTheReportAndFilesItWithTheProject()
        Dim template As String = MakeFile("contract.ptt", True)
        Dim report As String = IO.Path.Combine(_Data, "Contracts", "1A.doc")
        ' Project 12's contract is not in project 1's series.
        IO.File.WriteAllText(IO.Path.Combine(_Data, "Contracts", "12A.doc"), "")
        Dim midaRix As New QUANEVEL.VBAMidaRix With {
            .CreateReport = True, .ReportName = template, .ProjectID = 1, .ContactID = 1,
            .TemplateType = TemplateData.TemplateTypes.ProjectContract}

        ' Returns False on failure, with the reason in ErrorMessage as the assert's message.
        Assert.True(midaRix.StartMidaRix(BinPath), midaRix.ErrorMessage)
        Dim editor As Process = Nothing
        Try
            Dim waited As New Stopwatch
            waited.Start()
            ' Polls for up to 60 seconds until the child editor has filed the report as a row in
            ' tblDocuments. Each pass also looks for the child process until it is found.
            Do While waited.Elapsed.TotalSeconds < 60 AndAlso
                    Sqlite(BackendFile, "SELECT COUNT(*) FROM tblDocuments;") = "0"
                If editor Is Nothing Then editor = ChildEditor()
                ' X11 asks the clipboard's owner, maybe this process, for what it holds: keep answering.
                Application.DoEvents()
                Threading.Thread.Sleep(100)
            Loop
            Assert.NotNull(editor)
            ' One row joined with "|": IsBRIROTECDoc is -1 (VB True), DocTypeID 1, project 1, and
            ' the file name 1A.doc even though 12A.doc already exists.
            Assert.Equal("-1|1|1|1A.doc", Sqlite(BackendFile, "SELECT IsBRIROTECDoc, DocTypeID, ProjectID, File FROM tblDocuments;"))
            ' Both fields are merged: project 1's site address and the company name replace
            ' «ProjectSiteAddress» and «CompanyName».
            Assert.Contains("Contract for 12 Oak Lane by Demo Company Name", IO.File.ReadAllText(report))
        Finally
            ' Runs even when an assert fails, so the child editor never outlives the test; it is
            ' searched for again in case the loop ended before finding it.
            If editor Is Nothing Then editor = ChildEditor()
            If editor IsNot Nothing Then
                editor.Kill()
                editor.WaitForExit()
            End If
        End Try
    End Sub

    ' The MidaRix.exe process this test process started (found by its parent process id).
    Private Shared Function ChildEditor() As Process
        Dim self As Integer = Process.GetCurrentProcess().Id
        ' Every numeric folder under /proc is a running process.
        For Each folder As String In Directory.GetDirectories("/proc")
            Dim id As Integer
            If Integer.TryParse(IO.Path.GetFileName(folder), id) Then
                Try
                    Dim stat As String = IO.File.ReadAllText(IO.Path.Combine(folder, "stat"))
                    ' The command name in stat is in parentheses and may hold spaces, so parsing
                    ' starts two characters past the last ")". For "4321 (mono) S 4000 …", that
                    ' leaves "S 4000 …"; field 0 is the state and field 1 is the parent id, 4000.
                    Dim parent As Integer = CInt(stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1))
                    ' cmdline holds the arguments separated by NUL characters, so a plain Contains
                    ' still finds MidaRix.exe among them.
                    If parent = self AndAlso IO.File.ReadAllText(IO.Path.Combine(folder, "cmdline")).Contains("MidaRix.exe") Then
                        Return Process.GetProcessById(id)
                    End If
                Catch ex As IOException
                End Try
            End If
        Next
        ' Nothing while the child has not started yet; the wait loop and Finally call again.
        Return Nothing
    End Function

End Class
