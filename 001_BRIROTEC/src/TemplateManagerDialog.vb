Imports Janus.Windows.ExplorerBar
Imports System.IO
Imports System.Text
Imports TXTextControl

Public Class TemplateManagerDialog

#Region "Constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.pInitialize()

    End Sub

#End Region

#Region "Form and Control Events Code"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

#End Region

#Region "Private Methods"

    Private Sub pInitialize()
        ' Each node's image index equals its position and the type code pUpdateList maps its text
        ' to; for example, Faxes is image 2 and type 2. The node texts must stay in step with the
        ' Select Case lists in pUpdateList and pChangeCategory.
        Try

            'Add cabinets to the tree view
            Me.uxTemplateTypes.Nodes.Add(New TreeNode("Contracts", 0, 0))
            Me.uxTemplateTypes.Nodes.Add(New TreeNode("Envelopes", 1, 1))
            Me.uxTemplateTypes.Nodes.Add(New TreeNode("Faxes", 2, 2))
            Me.uxTemplateTypes.Nodes.Add(New TreeNode("Correspondence", 3, 3))
            Me.uxTemplateTypes.Nodes.Add(New TreeNode("Invoices", 4, 4))
            Me.uxTemplateTypes.Nodes.Add(New TreeNode("Other", 5, 5))

            ' The database list is only merged below, so if AfterSelect fires here, pUpdateList
            ' finds no database selected and loads nothing yet.
            Me.uxTemplateTypes.SelectedNode = Me.uxTemplateTypes.Nodes(0)

            Me.uxTIDatabase.DataSource = Me.ucDatabaseDataset
            Me.uxTIDatabase.DataMember = "Databases"

            ' The Databases rows must be merged before SelectedValue is set, because the combo
            ' matches SelectedValue against the Path column of those rows.
            Me.ucDatabaseDataset.Merge(Database.GetDatabaseList)
            Application.DoEvents()

            ' Any SelectedIndexChanged raised here runs Database_SelectedIndexChanged, which
            ' resets to the first category and loads its templates.
            Me.uxTIDatabase.SelectedValue = Database.BackendPath


            ' The combo is locked, so the dialog always works on the database chosen above.
            Me.uxTIDatabase.Enabled = False
        Catch ex As Exception
            Me.pHandleError(ex)
        End Try
    End Sub

    Private Sub pUpdateList()
        Dim _TemplateType As String
        Try
            'Make sure we have an available selection
            If Not IsNothing(Me.uxTemplateTypes.SelectedNode) Then
                ' A node text not listed leaves _TemplateType as Nothing, which CInt turns into 0,
                ' the Contracts code.
                Select Case Me.uxTemplateTypes.SelectedNode.Text
                    Case "Contracts"
                        _TemplateType = "0"
                    Case "Envelopes"
                        _TemplateType = "1"
                    Case "Faxes"
                        _TemplateType = "2"
                    Case "Correspondence"
                        _TemplateType = "3"
                    Case "Invoices"
                        _TemplateType = "4"
                    Case "Other"
                        _TemplateType = "5"
                End Select

                'Make sure we have an available database to work with
                If Me.uxTIDatabase.SelectedIndex <> -1 Then
                    'Update the dataset
                    Me.ucDatabaseDataset.TemplateList.Clear()
                    ' Merge keeps rows that are absent from the incoming set, so the Clear above
                    ' is what drops the previous category's templates.
                    Me.ucDatabaseDataset.Merge(Database.GetTemplateList(Me.uxTIDatabase.SelectedValue, CInt(_TemplateType)))


                End If

            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the message and stack trace, then lets the form repaint once the box is closed.
    ''' </summary>
    Private Sub pHandleError(ByVal ex As Exception)
        Dim _Buffer As New StringBuilder
        _Buffer.Append("Error: " & ex.Message & Environment.NewLine)
        _Buffer.Append("Stack: " & ex.StackTrace)
        MessageBox.Show(_Buffer.ToString, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' GetValue(0) is Nothing when the grid has no current row. The template path is the Templates
    ''' folder beside the database file; for example, a database in C:\Data and Filename Letter.ptt
    ''' give a path under C:\Data ending in Templates\Letter.ptt.
    ''' </summary>
    Private Sub pEditTemplate()
        Try
            'Only available if there is an item in the list
            If Not IsNothing(Me.uxTemplates.GetValue(0)) Then
                Dim _DatabasePath, _TemplateFile As String
                Dim _Form As DocumentForm

                'Get the path to the current database
                _DatabasePath = System.IO.Path.GetDirectoryName(Me.uxTIDatabase.SelectedValue)

                'Get the path to the current template file
                _TemplateFile = System.IO.Path.Combine(_DatabasePath, "MidaRix Support\Templates\" & Me.uxTemplates.GetValue("Filename"))

                'Allow any events to load
                Application.DoEvents()

                'Attempt to load the template into the client form
                _Form = Me.Owner

                ' The Owner must be a DocumentForm, or the assignment above throws and the error
                ' handler reports it. With unsaved edits, the template goes to a separate process
                ' so the owner's open document is left untouched.
                If _Form.uxTextControl.IsDirty Then
                    'Create a new instance of MidaRix for editing
                    Dim _p As New Process
                    _p.StartInfo.FileName = Application.ExecutablePath
                    ' The path is quoted so that spaces in it do not split the argument.
                    _p.StartInfo.Arguments = "/OpenTemplate:""" & _TemplateFile & """"
                    _p.Start()
                Else
                    _Form.Show(_TemplateFile, 2)
                End If

                'Allow any events to load
                Application.DoEvents()

                'Close this form
                Me.Close()
            Else
                MessageBox.Show("Please select a template to edit from the selections on the left.", "No Template Selected", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub pDeleteTemplate()
        Try
            Dim _Buffer As New StringBuilder
            Dim _Result As DialogResult
            Dim _DatabaseName As String = System.IO.Path.GetDirectoryName(Me.uxTIDatabase.SelectedValue)
            Dim _Name As String = Me.uxTemplates.GetValue("Description")
            Dim _FileName As String = Me.uxTemplates.GetValue("Filename")

            _Buffer.Append("Are you sure you want to delete this template?" & System.Environment.NewLine)
            _Buffer.Append("Database: " & _DatabaseName & System.Environment.NewLine)
            _Buffer.Append("Template: " & _Name & System.Environment.NewLine)
            _Buffer.Append("File: " & _FileName & System.Environment.NewLine)

            ' No is the default button, so pressing Enter does not delete.
            _Result = MessageBox.Show(_Buffer.ToString, "Cofirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            If _Result = Windows.Forms.DialogResult.Yes Then
                'Delete the template
                Database.DeleteDatabaseTemplate(Me.uxTIDatabase.SelectedValue, _FileName, True)

                'Update the list
                Me.pUpdateList()
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub pImportTemplate()
        Try
            Dim _Result As DialogResult
            Dim _OpenDialog As New OpenFileDialog
            Dim _FileName As String = String.Empty

            With _OpenDialog
                .AddExtension = False ' do not automatically add an extension if the user does not specify one.
                .CheckFileExists = True ' check that the file exists
                .CheckPathExists = True ' make sure the path is good
                .Filter = "BRIROTEC Word Documents (*.doc)|*.doc|BRIROTEC Word Templates (*.ptt)|*.ptt"
                .FilterIndex = 2 ' filter starts by 1 and not 0, point to BRIROTEC Word Templates
                .InitialDirectory = Common.AppPath ' set inital directory for dialog
                .Multiselect = False ' allow user to select only one file
                .ReadOnlyChecked = False ' don't check read-only by default
                .ShowHelp = False ' do not show help button
                .ShowReadOnly = False ' do not show read-only in open dialog
                .ValidateNames = True ' make sure filenames are valid
            End With

            _Result = _OpenDialog.ShowDialog(Me.TopLevelControl)

            Select Case _Result
                Case Windows.Forms.DialogResult.OK
                    Application.DoEvents()

                    Dim _StreamType As StreamType
                    Dim _XmlFilename As String

                    _FileName = _OpenDialog.FileName

                    ' The stream type follows the filter the user left selected, not the file's
                    ' extension. FilterIndex is 1-based, and with two filters it is always 1 or 2.
                    Select Case _OpenDialog.FilterIndex
                        Case 1 'Word documents
                            _StreamType = StreamType.InternalUnicodeFormat
                        Case 2 'BRIROTEC Word Templates
                            _StreamType = StreamType.InternalFormat
                    End Select

                    'Determine the related xml filename
                    _XmlFilename = Path.ChangeExtension(_FileName, ".xml")

                    'Check to see if the template already exists
                    If File.Exists(_XmlFilename) Then
                        'Let the user know of the conflict
                        Select Case Database.OkToAttachTemplate(Me.uxTIDatabase.SelectedValue, _FileName)
                            ' Both Yes and OK count as consent. The existing template is deleted
                            ' before the new one is imported.
                            Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
                                'Attempt to delete the existing template
                                Database.DeleteDatabaseTemplate(Me.uxTIDatabase.SelectedValue, Path.GetFileName(_FileName), False)

                                'Import the template
                                Select Case Database.ImportDatabaseTemplate(Me.uxTIDatabase.SelectedValue, _FileName)
                                    ' Any other result from the import shows no message.
                                    Case Windows.Forms.DialogResult.OK
                                        MessageBox.Show("The template was successfully imported.", "Import Successfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Case Windows.Forms.DialogResult.Cancel
                                        MessageBox.Show("Failed to import the selected template.", "Import Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End Select

                            Case Else
                                'All other selections abort the operation
                        End Select
                    Else
                        'Determine based on the item selected if the user is editing a doc and creating a template
                        'or if the user has selected a template to edit
                        Dim _TextControl As New BRIROTECTextControl

                        ' The control is kept far off-screen so the user never sees it while it is
                        ' parented to this form.
                        _TextControl.Location = New Point(-5000, -5000)
                        Me.Controls.Add(_TextControl)

                        'Open the file
                        _TextControl.ViewMode = ViewMode.NormalMultiPage
                        _TextControl.OpenDocument(_FileName, _StreamType)

                        'Save the document as a template
                        Select Case _TextControl.SaveDocumentAsTemplate
                            ' Any other result from the save is silent; the list is still
                            ' refreshed below.
                            Case Windows.Forms.DialogResult.OK
                                MessageBox.Show("The template was successfully imported.", "Import Successfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Application.DoEvents()
                        End Select

                        'Clean up
                        _TextControl.Dispose()

                    End If

                    'Accept all events
                    Application.DoEvents()
                    ' Refreshes on both the replace and the new-template paths so the grid shows
                    ' the import.
                    Me.pUpdateList()

                Case Else
                    'not oK - abort operation
                    Application.DoEvents()
            End Select

        Catch ex As Exception
            Me.pHandleError(ex)
        End Try
    End Sub

    Private Sub pChangeCategory()
        Try
            Dim _Dialog As New ChangeTemplateTypeDialog

            ' SelectedNode is set in pInitialize and again on every database change. The dialog
            ' opens on the category currently shown.
            Select Case Me.uxTemplateTypes.SelectedNode.Text
                Case "Contracts"
                    _Dialog.TemplateType = DocumentType.Contract
                Case "Envelopes"
                    _Dialog.TemplateType = DocumentType.Envelope
                Case "Faxes"
                    _Dialog.TemplateType = DocumentType.Fax
                Case "Correspondence"
                    _Dialog.TemplateType = DocumentType.Letter
                Case "Invoices"
                    _Dialog.TemplateType = DocumentType.Invoice
                Case "Other"
                    _Dialog.TemplateType = DocumentType.Generic
            End Select

            Dim _DialogResult As DialogResult
            _DialogResult = _Dialog.ShowDialog(Me.TopLevelControl)

            Select Case _DialogResult
                Case Windows.Forms.DialogResult.OK
                    Application.DoEvents()

                    'Do the change
                    Database.UpdateDatabaseTemplate(Me.uxTIDatabase.SelectedValue, CStr(Me.uxTemplates.GetValue("Filename")), _Dialog.TemplateType)
                    ' Reloads the current category, so a template moved to another type drops out
                    ' of the grid.
                    Me.pUpdateList()

                Case Else

                    Application.DoEvents()
            End Select

        Catch ex As Exception
            Me.pHandleError(ex)
        End Try
    End Sub

#End Region

#Region "Public Readonly Properties"

    ''' <summary>
    ''' Builds the same path as pEditTemplate. It returns an empty string when the grid has no row,
    ''' so callers must check for that.
    ''' </summary>
    Public ReadOnly Property TemplateFile() As String
        Get
            'Only available if there is an item in the list
            If Not IsNothing(Me.uxTemplates.GetValue(0)) Then
                Dim _DatabasePath As String

                'Get the path to the current database
                _DatabasePath = Path.GetDirectoryName(Me.uxTIDatabase.SelectedValue)

                'Get the path to the current template file
                Return System.IO.Path.Combine(_DatabasePath, "MidaRix Support\Templates\" & Me.uxTemplates.GetValue("Filename"))
            Else
                Return String.Empty
            End If
        End Get
    End Property

#End Region

#Region "Control Event Methods"

    Private Sub uxTemplateTypes_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles uxTemplateTypes.AfterSelect
        Try
            Me.pUpdateList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub Database_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIDatabase.SelectedIndexChanged
        Try
            ' A database change always starts on the first category. If the node actually changes,
            ' AfterSelect also calls pUpdateList, so the list may load twice.
            Me.uxTemplateTypes.SelectedNode = Me.uxTemplateTypes.Nodes(0)
            Me.pUpdateList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub uxTemplates_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTemplates.SelectionChanged
        ' Column 0 is Description in the grid layout. OK is disabled whenever there is no current
        ' row.
        If IsNothing(Me.uxTemplates.GetValue(0)) Then
            Me.uxTemplates.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfo) = "No Template Selected"

            'Disable the OK button
            Me.uxAcceptButton.Enabled = False
        Else
            Me.uxTemplates.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfo) = "Selected: " & Me.uxTemplates.GetValue(0).ToString

            'Enable the Ok button
            Me.uxAcceptButton.Enabled = True
        End If
    End Sub

    Private Sub uxTemplateExplorerbar_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles uxTemplateExplorerbar.ItemClick
        Try
            ' The keys match the ExplorerBar item keys set in the designer; a click on any other
            ' item does nothing.
            Select Case e.Item.Key
                Case "Edit"
                    Me.pEditTemplate()
                Case "Delete"
                    Me.pDeleteTemplate()
                Case "Import"
                    Me.pImportTemplate()
                Case "Category"
                    Me.pChangeCategory()
            End Select
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

End Class
