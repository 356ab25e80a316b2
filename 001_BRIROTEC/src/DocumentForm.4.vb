' Partial form code for a word-processing window built on a TX Text Control editor, with
' database-driven lookup lists and template handling. The constructors all run the designer setup,
' then pInitialize, then a Show overload that decides what the window starts with. pInitialize
' wires the editor to its toolbars and fills the shared ucDatabaseDataset, which the pUpdate*List
' methods later clear and refill for the selected database. Opening or creating content either
' reuses this window or starts a new copy of the executable with a command-line switch, depending
' on whether the current document has unsaved edits. The pUpdate*Menu methods sync menu items with
' the editor's current state, and every failure goes through pHandleError.
Imports System.IO
Imports System.Text
Imports TXTextControl
Partial Friend Class DocumentForm
    Inherits System.Windows.Forms.Form

#Region " Construction "

    ''' <summary>
    ''' Creates an empty document window; pInitialize must run after InitializeComponent because it
    ''' uses the designer-created controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        pInitialize()

        ' With no arguments, this shows the window without loading a file or template.
        Me.Show()

    End Sub
    ''' <summary>
    ''' Same setup as the default constructor; the flag is passed on to Show, which pNewTemplate
    ''' also calls with True when it reuses a blank window for a new template.
    ''' </summary>
    Public Sub New(ByVal templateForm As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        pInitialize()

        Me.Show(templateForm)

    End Sub
    ''' <summary>
    ''' Loads the file at filePath in the given stream format once the controls are initialized;
    ''' pOpenDocument uses the same Show overload for files picked in this window.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal fileType As StreamType)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        pInitialize()

        Me.Show(filePath, fileType)


    End Sub
    ''' <summary>
    ''' Starts the window from a TemplateData object rather than a file path, after the same
    ''' initialization as the other constructors.
    ''' </summary>
    Public Sub New(ByVal template As TemplateData)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        pInitialize()

        Me.Show(template)

    End Sub

#End Region

#Region "Form FOrmEvents"

    ''' <summary>
    ''' Calls the base Form.Show directly, so none of this class's Show overloads run again during
    ''' Load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.Show()
    End Sub
    ''' <summary>
    ''' Closing asks the editor to confirm unsaved changes. Only a Cancel result keeps the window
    ''' open; OK and any other result let it close.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case uxTextControl.ConfirmChangesSaved()
            Case Windows.Forms.DialogResult.OK
                Exit Sub
            Case Windows.Forms.DialogResult.Cancel
                e.Cancel = True
        End Select
    End Sub

#Region " Private Methods "

    ''' <summary>
    ''' Order matters: the editor is attached to its bars before the refresh, and the database list
    ''' is merged before SelectedValue is set, so the value has a matching row. Any failure is
    ''' reported, and the form is left partly set up.
    ''' </summary>
    Private Sub pInitialize()

        Try

            'Assign the Document Button and Rulebars
            With uxTextControl
                ' Attaching the button bar, ruler bar and status bar to the editor makes them show
                ' and change the editor's formatting.
                .ButtonBar = uxTXButtonbar
                .RulerBar = uxTXRulerbar
                .StatusBar = uxStatusbar
            End With
            With umFormatToolbarItem
                ' The Format toolbar menu item is bound to the same button bar instance that the
                ' editor uses.
                .Control = uxTXButtonbar
            End With

            uxTextControl.Refresh()

            'Load database dataset
            uxTIDatabase.DataSource = ucDatabaseDataset
            ' Rows for the database selector come from the "Databases" table of the shared
            ' dataset; they appear once the Merge below fills it.
            uxTIDatabase.DataMember = "Databases"

            'Load Database List 
            ucDatabaseDataset.Merge(Database.GetDatabaseList)
            ' Processes pending UI messages so the bound selector takes in the merged rows before
            ' a value is selected.
            System.Windows.Forms.Application.DoEvents()

            'Set Database to current one
            uxTIDatabase.SelectedValue = Database.BackendPath

            'If not admins then disable template related items
            If (Not (Database.IsTemplateAdmin Or Database.IsAdministrator)) Then
                ' Users who are neither template admins nor administrators lose every template
                ' command: new, open, save-as-template (both menu entries) and the template
                ' manager.
                umFileNewTemplate.Visible = Janus.Windows.UI.InheritableBoolean.False
                umFileOpenTemplate.Visible = Janus.Windows.UI.InheritableBoolean.False
                umSaveDocAsTemplate.Visible = Janus.Windows.UI.InheritableBoolean.False
                umSaveDocAsTemplate1.Visible = Janus.Windows.UI.InheritableBoolean.False
                umFileTemplateManager.Visible = Janus.Windows.UI.InheritableBoolean.False
            End If

            'Disable main data fields.
            uxTIDatabase.Enabled = False

        Catch ex As Exception
            ' Errors during setup are shown to the user instead of escaping the constructor.
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Shared error sink for the whole form: it shows the message and stack trace in a modal box,
    ''' then pumps messages so the window repaints after the box closes.
    ''' </summary>
    Private Sub pHandleError(ByVal ex As System.Exception)

        Dim tStringBuilder As New System.Text.StringBuilder

        tStringBuilder.Append("Error: " & ex.Message & System.Environment.NewLine)
        tStringBuilder.Append("Stack: " & ex.StackTrace)

        System.Windows.Forms.MessageBox.Show(tStringBuilder.ToString, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        System.Windows.Forms.Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Rebuilds the project list for the selected database. When nothing is selected, the table is
    ''' cleared and stays empty.
    ''' </summary>
    Private Sub pUpdateProjectList()

        'Pre: 
        'Post: The current Value of the database is used to update the String value 

        Try

            ' Clearing first stops Merge from keeping rows that came from a previously selected
            ' database.
            ucDatabaseDataset.ProjectList.Clear()

            'Load Project List
            If Not IsNothing(uxTIDatabase.SelectedValue) Then
                ucDatabaseDataset.Merge(Database.GetProjectList(CType(uxTIDatabase.SelectedValue, String)))
            End If

        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the contact list. When the filter box is checked, only contacts of the selected
    ''' project are loaded.
    ''' </summary>
    Private Sub pUpdateContactList()

        'Pre: 
        'Post: The current Value of the database is used to update the contact list 

        Try
            ' The contact picker is reset before its data table is cleared, so it never points at
            ' a removed row.
            uxTIContact.Clear()
            uxTIContact.Value = Nothing

            ucDatabaseDataset.ContactList.Clear()

            'Load contact List
            If Not IsNothing(uxTIDatabase.SelectedValue) Then
                If uxTIFilterContacts.Checked Then
                    ' In VB, a project value of Nothing converts to 0, so a checked filter with no
                    ' project selected asks for project 0.
                    ucDatabaseDataset.Merge(Database.GetContactList(CType(uxTIDatabase.SelectedValue, String), CType(uxTIProject.Value, Integer)))
                Else
                    ucDatabaseDataset.Merge(Database.GetContactList(CType(uxTIDatabase.SelectedValue, String)))
                End If
            End If

            'Select first item if there are any items.
            If ucDatabaseDataset.ContactList.Rows.Count > 0 Then uxTIContact.SelectedIndex = 0

        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the invoice list the same way as the contact list: reset the picker, clear the
    ''' table, reload with or without the project filter, then select the first row.
    ''' </summary>
    Private Sub pUpdateInvoiceList()

        'Pre: 
        'Post: The current Value of the database is used to update the invoice list 

        Try
            uxTIInvoice.Clear()
            uxTIInvoice.Value = Nothing

            ucDatabaseDataset.InvoiceList.Clear()

            'Load invoice List
            If Not IsNothing(uxTIDatabase.SelectedValue) Then
                If uxTIFilterInvoices.Checked Then
                    ' Uses the same Nothing-to-0 conversion for the project value as the contact
                    ' filter does.
                    ucDatabaseDataset.Merge(Database.GetInvoiceList(CType(uxTIDatabase.SelectedValue, String), CType(uxTIProject.Value, Integer)))
                Else
                    ucDatabaseDataset.Merge(Database.GetInvoiceList(CType(uxTIDatabase.SelectedValue, String)))
                End If
            End If

            'Select first item if there are any items.
            If ucDatabaseDataset.InvoiceList.Rows.Count > 0 Then uxTIInvoice.SelectedIndex = 0

        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the template field and section grids from the folder that holds the selected
    ''' database file.
    ''' </summary>
    Private Sub pUpdateTemplateFieldSectionList()

        'Pre: 
        'Post: The current Value of the database is used to update the lists

        Try
            ' Each grid's GroupMode is saved before the reload and reapplied after the refetch, so
            ' the user's grouping survives the data change.
            Dim tFieldGroupMode As Janus.Windows.GridEX.GroupMode = uxTIFields.GroupMode
            Dim tSectionGroupMode As Janus.Windows.GridEX.GroupMode = uxTISections.GroupMode

            ucDatabaseDataset.DatabaseFields.Clear()
            ucDatabaseDataset.DatabaseSections.Clear()
            'Load field and section lists
            If Not IsNothing(uxTIDatabase.SelectedValue) Then
                ' The selector value is a database file path; GetDirectoryName turns it into its
                ' folder, and both lists are read from that folder.
                ucDatabaseDataset.Merge(Database.GetDatabaseFieldsList(Path.GetDirectoryName(CType(uxTIDatabase.SelectedValue, String))))
                ucDatabaseDataset.Merge(Database.GetDatabaseSectionsList(Path.GetDirectoryName(CType(uxTIDatabase.SelectedValue, String))))
            End If

            ' Refetch makes each grid reread its bound tables after the clear and merges.
            uxTIFields.Refetch()
            uxTISections.Refetch()

            uxTIFields.GroupMode = tFieldGroupMode
            uxTISections.GroupMode = tSectionGroupMode

        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Works out the next free contract file name in databasePath\Contracts for a project. Names
    ''' are the project ID plus a letter suffix, moving from one character to two letters. Returns
    ''' Nothing when the limit is reached or when an error is reported, for example when
    ''' Directory.GetFiles throws because the Contracts folder does not exist.
    ''' </summary>
    Private Function pGetNextContractFileName(ByVal databasePath As String, ByVal projectID As Integer) As String

        Dim tContractPath As String = Path.Combine(databasePath, "Contracts")
        Dim tFiles() As String
        Dim tFileName As String
        Dim i As Integer
        Dim j As Integer
        Dim tNumericDocNames() As String
        Dim tAlphaDocNames() As String
        Dim tLastFirstDocumentLetter As Char
        Dim tLastSecondDocumentLetter As Char
        Dim tLastDocNumber As Char

        Try

            'Get files that contain document header and filter by .doc filter
            tFiles = Directory.GetFiles(tContractPath, projectID & "*.doc")

            'If there are files then get only the three letter portion
            If Not IsNothing(tFiles) Then
                'If there are files in the directory then find the highest file alphaname
                If tFiles.Length > 0 Then
                    For Each tFile As String In tFiles
                        ' Removes the project-ID prefix from the file name: for project 12, "12AB"
                        ' gives "AB" and "12C" gives "C".
                        tFileName = Microsoft.VisualBasic.Strings.Right(Path.GetFileNameWithoutExtension(tFile), Path.GetFileNameWithoutExtension(tFile).Length - projectID.ToString.Length)
                        ' A suffix starting with a digit belongs to another project whose ID
                        ' begins with this one, so it is skipped.
                        If tFileName.Length > 0 AndAlso Char.IsDigit(tFileName.Chars(0)) Then Continue For
                        ' One-character suffixes go into tNumericDocNames and longer ones into
                        ' tAlphaDocNames. i and j count the entries added so far, and each ReDim
                        ' Preserve grows its array by one.
                        If tFileName.Length = 1 Then
                            ReDim Preserve tNumericDocNames(i)
                            tNumericDocNames(i) = tFileName
                            i += 1
                        Else
                            ReDim Preserve tAlphaDocNames(j)
                            tAlphaDocNames(j) = tFileName
                            j += 1
                        End If
                    Next

                    ' Two-letter names come after single-character ones, so when any exist, the
                    ' highest one after sorting decides the next name.
                    If Not IsNothing(tAlphaDocNames) Then
                        Array.Sort(tAlphaDocNames)
                        tLastFirstDocumentLetter = tAlphaDocNames(tAlphaDocNames.Length - 1).Chars(0)
                        tLastSecondDocumentLetter = tAlphaDocNames(tAlphaDocNames.Length - 1).Chars(1)

                        ' "ZZ" is the last allowed suffix. The user is warned, and the function
                        ' exits without a value.
                        If tLastFirstDocumentLetter = "Z"c And tLastSecondDocumentLetter = "Z"c Then
                            System.Windows.Forms.MessageBox.Show("You have reached the limit of Files for this project.", "File Limit", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Function
                        Else
                            If tLastSecondDocumentLetter = "Z"c Then
                                ' After a trailing Z, the first letter moves up and the second
                                ' goes back to A: 12AZ becomes 12BA.
                                tLastFirstDocumentLetter = Convert.ToChar(Convert.ToInt16(tLastFirstDocumentLetter) + 1)
                                tLastSecondDocumentLetter = "A"c
                                tFileName = projectID & tLastFirstDocumentLetter & tLastSecondDocumentLetter
                            Else
                                ' Otherwise only the second letter moves up by one character code:
                                ' 12AB becomes 12AC.
                                tLastSecondDocumentLetter = Convert.ToChar(Convert.ToInt16(tLastSecondDocumentLetter) + 1)
                                tFileName = projectID & tLastFirstDocumentLetter & tLastSecondDocumentLetter
                            End If
                        End If
                    ElseIf Not IsNothing(tNumericDocNames) Then
                        Array.Sort(tNumericDocNames)
                        ' CType of a String to Char takes its first character, which here is the
                        ' whole one-character suffix.
                        tLastDocNumber = CType(tNumericDocNames(tNumericDocNames.Length - 1), Char)
                        ' When the last single suffix is 'Z' (code 90), numbering moves on to two
                        ' letters: 12Z is followed by 12AA. Otherwise the character moves up by
                        ' one: 12C becomes 12D.
                        If Convert.ToInt16(tLastDocNumber) = 90 Then
                            tFileName = projectID & "AA"
                        Else
                            tLastDocNumber = Convert.ToChar(Convert.ToInt16(tLastDocNumber) + 1)
                            tFileName = projectID & tLastDocNumber
                        End If
                    Else
                        ' No usable names exist for this project, so numbering starts at "A".
                        tFileName = projectID & "A"
                    End If
                Else
                    tFileName = projectID & "A"
                End If
            Else
                tFileName = projectID & "A"
            End If

            ' The result is the full path: Contracts folder, new base name, and .doc extension.
            pGetNextContractFileName = Path.Combine(tContractPath, tFileName & ".doc")
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Builds databasePath\Invoices\&lt;project&gt;-&lt;invoice&gt;.doc. For project 12 and invoice
    ''' 7 that is Invoices\12-7.doc. It does not check whether the file already exists.
    ''' </summary>
    Private Function pGetNextInvoiceFileName(ByVal databasePath As String, ByVal projectID As Integer, ByVal invoiceID As Integer) As String

        Dim tInvoicePath As String = Path.Combine(databasePath, "Invoices")

        Return Path.Combine(tInvoicePath, projectID.ToString & "-" & invoiceID.ToString & ".doc")
    End Function

    'New
    Private Sub pNewDocument()

        'Starts another instance of the program.
        Try
            Dim tProcess As New Process
            ' Launches the application's own executable with no arguments, so the new document
            ' opens in a separate process.
            Process.Start(Windows.Forms.Application.ExecutablePath)
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    Private Sub pNewTemplate()

        'Starts another instance of the program.
        Try
            ' A blank, unedited window is reused for the template. Otherwise a new process started
            ' with /NewTemplate opens it, leaving the current document as it is.
            If uxTextControl.IsNew And Not uxTextControl.IsDirty Then
                Me.Show(True)
            Else
                Dim tProcess As New Process
                With tProcess.StartInfo
                    .FileName = Windows.Forms.Application.ExecutablePath
                    .Arguments = "/NewTemplate"
                End With
                tProcess.Start()
            End If

        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub

    'Open
    Private Sub pOpenDocument()

        'Displays Open File Dialog. If the user selects a file it is opened in this window,
        'or in a new instance of the program when the current document has unsaved changes.

        Try

            'Display File Dialog
            Dim tOpenFileDialog As New OpenFileDialog
            ' Only one filter is offered, from DocumentFilter, so FilterIndex 1 is the .doc entry.
            Dim tReturnValue As System.Windows.Forms.DialogResult
            Dim tFileType As StreamType
            With tOpenFileDialog
                .AddExtension = False
                .CheckFileExists = True
                .CheckPathExists = True
                .Filter = DocumentFilter
                .FilterIndex = 1
                .InitialDirectory = AppPath()
                .Multiselect = False
                .ReadOnlyChecked = False
                .ShowHelp = False
                .ShowReadOnly = False
                .ValidateNames = True
            End With
            tReturnValue = tOpenFileDialog.ShowDialog(Me)

            If tReturnValue = Windows.Forms.DialogResult.OK Then

                Select Case tOpenFileDialog.FilterIndex
                    ' The single filter maps to the internal Unicode format; tFileType keeps its
                    ' default value if any other index were returned.
                    Case 1 : tFileType = StreamType.InternalUnicodeFormat
                End Select

                ' Nothing is loaded unless the editor accepts the chosen file as the given type.
                If FileTypeConfirmed(tOpenFileDialog.FileName, tFileType) Then
                    If uxTextControl.IsDirty Then
                        Dim tProcess As New Process
                        With tProcess.StartInfo
                            .FileName = Windows.Forms.Application.ExecutablePath
                            ' The path is wrapped in double quotes so that a path containing
                            ' spaces reaches the new process as one argument.
                            .Arguments = "/OpenDocument:""" & tOpenFileDialog.FileName & """"
                        End With
                        tProcess.Start()
                    Else
                        ' An unmodified document is replaced in place by the chosen file.
                        Me.Show(tOpenFileDialog.FileName, tFileType)
                    End If
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    Private Sub pOpenTemplate()

        'Displays the Open Template Dialog. If the user selects a template it is opened in this window,
        'or in a new instance of the program when the current document has unsaved changes.

        Try
            ' The template dialog supplies a full path in TemplateFile, and templates are always
            ' loaded as StreamType.InternalFormat.
            Dim tOpenFileDialog As New OpenTemplateDialog()
            Dim tReturnValue As System.Windows.Forms.DialogResult
            tReturnValue = tOpenFileDialog.ShowDialog(Me)
            If tReturnValue = Windows.Forms.DialogResult.OK Then
                ' Pumps messages so the closed dialog is cleared from the screen before the
                ' template loads.
                Windows.Forms.Application.DoEvents()
                If Not uxTextControl.IsDirty Then
                    Me.Show(tOpenFileDialog.TemplateFile, StreamType.InternalFormat)
                Else
                    Dim tProcess As New Process
                    With tProcess.StartInfo
                        .FileName = Windows.Forms.Application.ExecutablePath
                        ' As with documents, the quoted template path goes to a new instance so
                        ' this window's unsaved work is untouched.
                        .Arguments = "/OpenTemplate:""" & tOpenFileDialog.TemplateFile & """"
                    End With
                    tProcess.Start()
                End If
                Exit Sub
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub

#End Region

#Region "Menus"

    ''' <summary>
    ''' Undo and Redo captions name the pending action when one exists. The "&amp;" mnemonic appears
    ''' only in the default captions. Cut and Copy both follow CanCopy.
    ''' </summary>
    Private Sub pUpdateEditMenu()

        Try
            If uxTextControl.CanUndo Then
                umEditUndo.Text = "Undo - " & uxTextControl.UndoActionName
            Else
                umEditUndo.Text = "&Undo"
            End If
            If uxTextControl.CanRedo Then
                umEditRedo.Text = "Redo - " & uxTextControl.RedoActionName
            Else
                umEditRedo.Text = "&Redo"
            End If
            umEditUndo.Enabled = CJBool(uxTextControl.CanUndo)
            umEditRedo.Enabled = CJBool(uxTextControl.CanRedo)
            umEditCut.Enabled = CJBool(uxTextControl.CanCopy)
            umEditCopy.Enabled = CJBool(uxTextControl.CanCopy)
            umEditPaste.Enabled = CJBool(uxTextControl.CanPaste)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the layout, bar and zoom items that match the editor's state. Header/footer and zoom
    ''' items are enabled only in page view, so they depend on umViewPageLayout being set first.
    ''' </summary>
    Private Sub pUpdateViewMenu()

        Try
            umViewNormalLayout.Checked = CJBool(uxTextControl.ViewMode = ViewMode.Normal)
            umViewPageLayout.Checked = CJBool(uxTextControl.ViewMode = ViewMode.PageView)
            umViewHeadersFooters.Checked = CJBool(uxTextControl.IsHeaderFooterActive)
            umViewStatusbar.Checked = CJBool(uxTextControl.StatusBar.Visible)
            umViewRulerbar.Checked = CJBool(uxTextControl.RulerBar.Visible)
            umViewHeadersFooters.Enabled = umViewPageLayout.Checked
            umViewZoomMenu.Enabled = umViewPageLayout.Checked
            ' A zoom item is checked only when the factor is exactly its value; a factor such as
            ' 120 leaves every fixed-percentage item unchecked.
            umViewZoom25.Checked = CJBool(uxTextControl.ZoomFactor = 25)
            umViewZoom50.Checked = CJBool(uxTextControl.ZoomFactor = 50)
            umViewZoom75.Checked = CJBool(uxTextControl.ZoomFactor = 75)
            umViewZoom100.Checked = CJBool(uxTextControl.ZoomFactor = 100)
            umViewZoom150.Checked = CJBool(uxTextControl.ZoomFactor = 150)
            umViewZoom200.Checked = CJBool(uxTextControl.ZoomFactor = 200)
            umViewZoom300.Checked = CJBool(uxTextControl.ZoomFactor = 300)
            umViewZoomPageWidth.Checked = CJBool(uxTextControl.IsZoomedPageWidth)
            umViewZoomWholePage.Checked = CJBool(uxTextControl.IsZoomedWholePage)
        Catch ex As Exception
            pHandleError(ex)
        End Try


    End Sub
    ''' <summary>
    ''' Auto-text items that go into headers and footers are enabled only while a header or footer
    ''' is being edited.
    ''' </summary>
    Private Sub pUpdateAutoTextMenu()

        Try
            umInsertAutoTextAuto1.Enabled = CJBool(uxTextControl.IsHeaderFooterActive)
            umInsertAutoTextAuto2.Enabled = CJBool(uxTextControl.IsHeaderFooterActive)
            umInsertAutoTextAuto3.Enabled = CJBool(uxTextControl.IsHeaderFooterActive)
            umInsertAutoTextAuto5.Enabled = CJBool(uxTextControl.IsHeaderFooterActive)
            umInsertAutoTextAuto6.Enabled = CJBool(uxTextControl.IsHeaderFooterActive)
            umInsertAutoTextAuto7.Enabled = CJBool(uxTextControl.IsHeaderFooterActive)
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Moves through the header/footer areas in this order: first-page header, header, footer,
    ''' first-page footer. Previous and Next are enabled to match the active area, with Next from
    ''' the footer only when a first-page footer exists. The auto-text menu is then refreshed as
    ''' well.
    ''' </summary>
    Private Sub pUpdateHeaderFooterMenu()

        Try
            If uxTextControl.IsHeaderFooterActive(HeaderFooterType.FirstPageHeader) Then
                umHeaderFooterPrevious.Enabled = CJBool(False)
                umHeaderFooterNext.Enabled = CJBool(True)
            ElseIf uxTextControl.IsHeaderFooterActive(HeaderFooterType.Header) Then
                umHeaderFooterPrevious.Enabled = CJBool(False)
                umHeaderFooterNext.Enabled = CJBool(True)
            ElseIf uxTextControl.IsHeaderFooterActive(HeaderFooterType.Footer) Then
                umHeaderFooterPrevious.Enabled = CJBool(True)
                umHeaderFooterNext.Enabled = CJBool(Not IsNothing(uxTextControl.HeadersAndFooters.GetItem(HeaderFooterType.FooterFirstPage)))
            ElseIf uxTextControl.IsHeaderFooterActive(HeaderFooterType.FooterFirstPage) Then
                umHeaderFooterPrevious.Enabled = CJBool(True)
                umHeaderFooterNext.Enabled = CJBool(False)
            Else
                ' When no header or footer area is active, both navigation items are disabled.
                umHeaderFooterPrevious.Enabled = CJBool(False)
                umHeaderFooterNext.Enabled = CJBool(False)
            End If
            pUpdateAutoTextMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    Private Sub pUpdateInsertMenu()

    End Sub
    Private Sub pUpdateFormatMenu()

        Try
            'Image 
            umFormatImage.Enabled = CJBool(Not IsNothing(uxTextControl.Images.GetItem()))
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' A list style of 0 disables both level commands. Otherwise the level can go up while below 10
    ''' and down while above 1, which keeps levels in the range 1 to 10. Exactly one style item is
    ''' checked for styles 1 to 6.
    ''' </summary>
    Private Sub pUpdateFormatListStyleMenu()

        Try
            umFormatListStyleIncreaseLevel.Enabled = CJBool(uxTextControl.FormatListStyle <> 0 And uxTextControl.Selection.ListFormat.Level < 10)
            umFormatListStyleDecreaseLevel.Enabled = CJBool(uxTextControl.FormatListStyle <> 0 And uxTextControl.Selection.ListFormat.Level > 1)
            umFormatListStyleFormat1.Checked = CJBool(uxTextControl.FormatListStyle = 1)
            umFormatListStyleFormat2.Checked = CJBool(uxTextControl.FormatListStyle = 2)
            umFormatListStyleFormat3.Checked = CJBool(uxTextControl.FormatListStyle = 3)
            umFormatListStyleFormat4.Checked = CJBool(uxTextControl.FormatListStyle = 4)
            umFormatListStyleFormat5.Checked = CJBool(uxTextControl.FormatListStyle = 5)
            umFormatListStyleFormat6.Checked = CJBool(uxTextControl.FormatListStyle = 6)
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Each table command is enabled from the matching editor capability, so the menu always
    ''' follows the caret's current table context.
    ''' </summary>
    Private Sub pUpdateTableMenu()

        Try
            umTableInsertTable.Enabled = CJBool(uxTextControl.CanInsertTable)
            umTableInsertRows.Enabled = CJBool(uxTextControl.CanInsertTableRow)
            umTableInsertColumns.Enabled = CJBool(uxTextControl.CanInsertTableColumn)
            umTableSelectMenu.Enabled = CJBool(uxTextControl.IsTableActive)
            umTableSelectRow.Enabled = CJBool(uxTextControl.IsTableCellActive)
            umTableSelectCell.Enabled = CJBool(uxTextControl.IsTableCellActive)
            umTableDeleteMenu.Enabled = CJBool(uxTextControl.CanDeleteTable)
            umTableDeleteRows.Enabled = CJBool(uxTextControl.CanDeleteTableRow)
            umTableDeleteColumns.Enabled = CJBool(uxTextControl.CanDeleteTableColumn)
            ' The grid-lines item reflects whether table grid lines are currently shown.
            umTableGridLines.Checked = CJBool(uxTextControl.Tables.GridLines)
            umTableProperties.Enabled = CJBool(uxTextControl.IsTableActive)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

#End Region

#Region "Document Form Commands"

    ''' <summary>
    ''' Open-dialog filter with a single .doc entry; pOpenDocument links its index 1 to the Unicode
    ''' internal format.
    ''' </summary>
    Public ReadOnly Property DocumentFilter() As String
        Get
            Return "BRIROTEC Word Documents (*.doc)|*.doc"
        End Get
    End Property
    ''' <summary>
    ''' Dialog filter for template files with the .ptt extension.
    ''' </summary>
    Public ReadOnly Property TemplateFilter() As String
        Get
            Return "BRIROTEC Word Templates (*.ptt)|*.ptt"
        End Get

    End Property
    ''' <summary>
    ''' Passes through the editor's state so other code can decide whether this window can be
    ''' reused.
    ''' </summary>
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return uxTextControl.IsNew
        End Get
    End Property
    ''' <summary>
    ''' Reports unsaved edits in the editor; callers start a new instance instead of replacing a
    ''' dirty document.
    ''' </summary>
    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return uxTextControl.IsDirty
        End Get
    End Property
    ''' <summary>
    ''' Wraps the editor's file-type check. If it throws, the error is shown and the function
    ''' returns False, its default value, so the file is not opened.
    ''' </summary>
    Public Function FileTypeConfirmed(ByVal filePath As String, ByVal fileType As StreamType) As Boolean

        Try
            FileTypeConfirmed = uxTextControl.FileTypeConfirmed(filePath, fileType, False)
        Catch ex As Exception
            pHandleError(ex)
        End Try

    End Function

#End Region

End Class
