' Connects a rich-text editor (uxTextControl) to menus, toolbars, context menus and a grid of
' database fields. Janus command clicks are routed by command key to editor operations. Popup
' handlers set each menu item's enabled or checked state from the editor's current state just
' before the menu opens. Rows dragged from the field grid are dropped into the editor as database
' field or section placeholders. SectionData reads and writes the document as bytes in the
' editor's internal format. The field list is reloaded whenever DatabasePath is set to a
' non-Nothing value and after a field is created or edited.
Imports System.IO

Partial Public Class SectionEditorControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Attaches the toolbar to the editor, then refreshes the editor so it redraws with the bar
    ''' attached.
    ''' </summary>
    Private Sub pInitialize()
        Me.uxTextControl.ButtonBar = uxTXButtonbar
        Me.uxTextControl.Refresh()
    End Sub

    Private Sub pUpdateTemplateFieldList()
        ' Clearing first stops rows from an earlier database path from surviving the merge that
        ' follows.
        ucDatabaseDataset.DatabaseFields.Clear()
        ' The field list is read from the folder that contains _DatabasePath, not from the path
        ' itself.
        ucDatabaseDataset.Merge(CType(Database.GetDatabaseFieldsList(Path.GetDirectoryName(Me._DatabasePath)), DataTable))
        ' The grid does not pick up the merged rows until it is told to refetch its data source.
        Me.uxTIFields.Refetch()
    End Sub

    ''' <summary>
    ''' While an undo or redo is available, its caption names the pending action; otherwise the
    ''' caption falls back to the plain text with its "&amp;" mnemonic.
    ''' </summary>
    Private Sub pUpdateEditMenu()
        If Me.uxTextControl.CanUndo Then
            Me.umEditUndo.Text = "Undo - " & Me.uxTextControl.UndoActionName
        Else
            Me.umEditUndo.Text = "&Undo"
        End If

        If Me.uxTextControl.CanRedo Then
            Me.umEditRedo.Text = "Redo - " & Me.uxTextControl.RedoActionName
        Else
            Me.umEditRedo.Text = "&Redo"
        End If

        ' These items are never left enabled when the editor reports nothing to undo or redo.
        Me.umEditUndo.Enabled = Common.CJBool(Me.uxTextControl.CanUndo)
        Me.umEditRedo.Enabled = Common.CJBool(Me.uxTextControl.CanRedo)

        ' Cut has no flag of its own in the editor, so it follows CanCopy and is offered exactly
        ' when Copy is.
        Me.umEditCut.Enabled = Common.CJBool(Me.uxTextControl.CanCopy)
        Me.umEditCopy.Enabled = Common.CJBool(Me.uxTextControl.CanCopy)
        Me.umEditPaste.Enabled = Common.CJBool(Me.uxTextControl.CanPaste)
    End Sub

    ''' <summary>
    ''' Auto-text entries 1–3 and 5–7 are enabled only while header/footer editing is active.
    ''' Entries 4, 8 and 9 are not set here, so they keep whatever state they already have.
    ''' </summary>
    Private Sub pUpdateAutoTextMenu()
        Me.umInsertAutoTextAuto1.Enabled = Common.CJBool(Me.uxTextControl.IsHeaderFooterActive)
        Me.umInsertAutoTextAuto2.Enabled = Common.CJBool(Me.uxTextControl.IsHeaderFooterActive)
        Me.umInsertAutoTextAuto3.Enabled = Common.CJBool(Me.uxTextControl.IsHeaderFooterActive)
        Me.umInsertAutoTextAuto5.Enabled = Common.CJBool(Me.uxTextControl.IsHeaderFooterActive)
        Me.umInsertAutoTextAuto6.Enabled = Common.CJBool(Me.uxTextControl.IsHeaderFooterActive)
        Me.umInsertAutoTextAuto7.Enabled = Common.CJBool(Me.uxTextControl.IsHeaderFooterActive)
    End Sub

    Private Sub pUpdateFormatMenu()
        ' Image properties are enabled only when Images.GetItem returns an item.
        Me.umFormatImage.Enabled = Common.CJBool(Not IsNothing(Me.uxTextControl.Images.GetItem))
    End Sub

    Private Sub pUpdateFormatListStyleMenu()
        ' Both level items require a list style (non-zero FormatListStyle), and together they keep
        ' the level within 1 to 10. For example, level 10 disables increase but enables decrease.
        ' Because "And" is used, Selection.ListFormat.Level is read even when the style is 0.
        Me.umFormatListStyleIncreaseLevel.Enabled = Common.CJBool(Me.uxTextControl.FormatListStyle <> 0 And Me.uxTextControl.Selection.ListFormat.Level < 10)
        Me.umFormatListStyleDecreaseLevel.Enabled = Common.CJBool(Me.uxTextControl.FormatListStyle <> 0 And Me.uxTextControl.Selection.ListFormat.Level > 1)
        ' At most one of the six format items is checked, the one matching the current style
        ' number; style 0 leaves all six unchecked.
        Me.umFormatListStyleFormat1.Checked = Common.CJBool(Me.uxTextControl.FormatListStyle = 1)
        Me.umFormatListStyleFormat2.Checked = Common.CJBool(Me.uxTextControl.FormatListStyle = 2)
        Me.umFormatListStyleFormat3.Checked = Common.CJBool(Me.uxTextControl.FormatListStyle = 3)
        Me.umFormatListStyleFormat4.Checked = Common.CJBool(Me.uxTextControl.FormatListStyle = 4)
        Me.umFormatListStyleFormat5.Checked = Common.CJBool(Me.uxTextControl.FormatListStyle = 5)
        Me.umFormatListStyleFormat6.Checked = Common.CJBool(Me.uxTextControl.FormatListStyle = 6)
    End Sub

    ''' <summary>
    ''' Insert, select and delete items each mirror the matching editor capability flag, so the menu
    ''' only offers what the editor reports as possible at the caret.
    ''' </summary>
    Private Sub pUpdateTableMenu()
        Me.umTableInsertMenu.Enabled = Common.CJBool(Me.uxTextControl.CanInsertTable)
        Me.umTableInsertRows.Enabled = Common.CJBool(Me.uxTextControl.CanInsertTableRow)
        Me.umTableInsertColumns.Enabled = Common.CJBool(Me.uxTextControl.CanInsertTableColumn)

        Me.umTableSelectMenu.Enabled = Common.CJBool(Me.uxTextControl.IsTableActive)
        Me.umTableSelectRow.Enabled = Common.CJBool(Me.uxTextControl.IsTableCellActive)
        Me.umTableSelectCell.Enabled = Common.CJBool(Me.uxTextControl.IsTableCellActive)

        Me.umTableDeleteMenu.Enabled = Common.CJBool(Me.uxTextControl.CanDeleteTable)
        Me.umTableDeleteRows.Enabled = Common.CJBool(Me.uxTextControl.CanDeleteTableRow)
        Me.umTableDeleteColumns.Enabled = Common.CJBool(Me.uxTextControl.CanDeleteTableColumn)

        ' The check mark shows the editor's current grid-line setting; the TableGridLines command
        ' writes it back.
        Me.umTableGridLines.Checked = Common.CJBool(Me.uxTextControl.Tables.GridLines)

        Me.umTableProperties.Enabled = Common.CJBool(Me.uxTextControl.IsTableActive)
    End Sub

    ''' <summary>
    ''' Get passes an empty array to Save, which fills it with the whole document in the internal
    ''' format. Set ignores Nothing, and any exception thrown by Load is caught and discarded, so
    ''' the caller never sees it.
    ''' </summary>
    Public Property SectionData() As Byte()
        Get
            Dim bytRetValue() As Byte
            Me.uxTextControl.Save(bytRetValue, TXTextControl.BinaryStreamType.InternalFormat)
            Return bytRetValue
        End Get
        Set(ByVal Value As Byte())
            Try
                If Not IsNothing(Value) Then
                    Me.uxTextControl.Load(Value, TXTextControl.BinaryStreamType.InternalFormat)
                End If

            Catch ex As Exception

            End Try

        End Set
    End Property

    ''' <summary>
    ''' Setting a non-Nothing path immediately reloads the field grid through
    ''' pUpdateTemplateFieldList; setting Nothing only stores the value.
    ''' </summary>
    Public Property DatabasePath() As String
        Get
            Return Me._DatabasePath
        End Get
        Set(ByVal value As String)
            Me._DatabasePath = value
            If Not IsNothing(value) Then pUpdateTemplateFieldList()
        End Set
    End Property

    ''' <summary>
    ''' ProjectSystemID, ContactID and InvoiceID are only stored here and are passed on to
    ''' Database.EditDatabaseField when a field is created or edited.
    ''' </summary>
    Public Property ProjectSystemID() As Integer
        Get
            Return Me._ProjectSystemID
        End Get
        Set(ByVal value As Integer)
            Me._ProjectSystemID = value
        End Set
    End Property

    Public Property ContactID() As Integer
        Get
            Return Me._ContactID
        End Get
        Set(ByVal value As Integer)
            Me._ContactID = value
        End Set
    End Property

    Public Property InvoiceID() As Integer
        Get
            Return Me._InvoiceID
        End Get
        Set(ByVal value As Integer)
            Me._InvoiceID = value
        End Set
    End Property

    ''' <summary>
    ''' Every toolbar and menu command comes through this handler and is dispatched on its Key
    ''' string, so a command key must match a Case label exactly. DoEvents first lets pending UI
    ''' messages run before a possibly modal editor dialog opens. Focus goes back to the editor
    ''' after every command.
    ''' </summary>
    Private Sub MenuToolbar_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ucFormCommandManager.CommandClick
        Application.DoEvents()
        Select Case e.Command.Key
            Case "FileSave"
                Me.uxTextControl.SaveDocument()
            Case "FileSaveAs"
                Me.uxTextControl.SaveDocumentAs()
            Case "FileExportPDF"
                Me.uxTextControl.ExportToPDF()
            Case "FilePrint"
                Me.uxTextControl.PrintDocument()
            Case "FilePrintPreview"
                Me.uxTextControl.PrintDocument(True)
            Case "FilePageSetup"
                Me.uxTextControl.PageSetup()
            Case "EditUndo"
                Me.uxTextControl.Undo()
            Case "EditRedo"
                Me.uxTextControl.Redo()
            Case "EditCut"
                Me.uxTextControl.Cut()
            Case "EditCopy"
                Me.uxTextControl.Copy()
            Case "EditPaste"
                Me.uxTextControl.Paste()
            Case "EditDelete"
                Me.uxTextControl.Delete()
            Case "EditSelectAll"
                Me.uxTextControl.SelectAll()
            Case "EditFind"
                Me.uxTextControl.Find()
            Case "EditFindReplace"
                Me.uxTextControl.Replace()
            Case "ViewNormalLayout"
                Me.uxTextControl.ViewMode = TXTextControl.ViewMode.Normal
            Case "ViewPageLayout"
                Me.uxTextControl.ViewMode = TXTextControl.ViewMode.PageView
            Case "ViewHeadersFooters"
                ' Passes the inverse of the command's checked state; HeaderFooterClose below
                ' passes True, the same value an unchecked command produces.
                Me.uxTextControl.ToggleHeaderFooter(Not Common.CJBool(e.Command.Checked))
            Case "ViewStatusbar"
                ' The command's Checked state is read here as the new visibility.
                Me.uxTextControl.StatusBar.Visible = Common.CJBool(e.Command.Checked)
            Case "ViewRulerbar"
                Me.uxTextControl.RulerBar.Visible = Common.CJBool(e.Command.Checked)
            ' Fixed zoom percentages; the page-width and whole-page items let the editor work out
            ' the factor itself.
            Case "ViewZoom25"
                Me.uxTextControl.ZoomFactor = 25
            Case "ViewZoom50"
                Me.uxTextControl.ZoomFactor = 50
            Case "ViewZoom75"
                Me.uxTextControl.ZoomFactor = 75
            Case "ViewZoom100"
                Me.uxTextControl.ZoomFactor = 100
            Case "ViewZoom150"
                Me.uxTextControl.ZoomFactor = 150
            Case "ViewZoom200"
                Me.uxTextControl.ZoomFactor = 200
            Case "ViewZoom300"
                Me.uxTextControl.ZoomFactor = 300
            Case "ViewZoomPageWidth"
                Me.uxTextControl.ZoomToPageWidth()
            Case "ViewZoomWholePage"
                Me.uxTextControl.ZoomToWholePage()
            Case "InsertFile"
                Me.uxTextControl.InsertFile()
            Case "InsertImage"
                Me.uxTextControl.InsertImage()
            ' These keys have empty cases, so clicking them does nothing instead of reaching the
            ' "not implemented" warning.
            Case "InsertTextField"
            Case "InsertTextFrame"
                Me.uxTextControl.InsertTextFrame()
            Case "InsertPageBreak"
                Me.uxTextControl.InsertPageBreak()
            Case "InsertAutoTextMenu"
            Case "InsertAutoTextAuto1"
                ' Auto1 to Auto9 map in order to the AutoInsertText values; the popup handler
                ' enables only some of them, depending on header/footer state.
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.DashPageDash)
            Case "InsertAutoTextAuto2"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.PageXofY)
            Case "InsertAutoTextAuto3"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.PageNumber)
            Case "InsertAutoTextAuto4"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.CurrentDateTime)
            Case "InsertAutoTextAuto5"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.Filename)
            Case "InsertAutoTextAuto6"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.FilePath)
            Case "InsertAutoTextAuto7"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.PageCount)
            Case "InsertAutoTextAuto8"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.CurrentDate)
            Case "InsertAutoTextAuto9"
                Me.uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.CurrentTime)
            Case "FormatCharacter"
                Me.uxTextControl.FormatCharacter()
            Case "FormatParagraph"
                Me.uxTextControl.FormatParagraph()
            Case "FormatTabs"
                Me.uxTextControl.FormatTabs()
            Case "FormatHeadersFooters"
                Me.uxTextControl.FormatHeadersFooters()
            Case "FormatStyles"
                Me.uxTextControl.FormatStyles()
            Case "FormatImage"
                Me.uxTextControl.FormatImage()
            Case "FormatListStyleAttributes"
                Me.uxTextControl.FormatListAttributes()
            Case "FormatListStyleIncreaseLevel"
                Me.uxTextControl.IncreaseListIndent()
            Case "FormatListStyleDecreaseLevel"
                Me.uxTextControl.DecreaseListIndent()
            Case "FormatListStyleFormat1"
                Me.uxTextControl.FormatListStyle = 1
            Case "FormatListStyleFormat2"
                Me.uxTextControl.FormatListStyle = 2
            Case "FormatListStyleFormat3"
                Me.uxTextControl.FormatListStyle = 3
            Case "FormatListStyleFormat4"
                Me.uxTextControl.FormatListStyle = 4
            Case "FormatListStyleFormat5"
                Me.uxTextControl.FormatListStyle = 5
            Case "FormatListStyleFormat6"
                Me.uxTextControl.FormatListStyle = 6
            Case "FormatTextColor"
                Me.uxTextControl.FormatTextColor()
            Case "FormatTextHighlightColor"
                Me.uxTextControl.FormatTextBackgroundColor()
            Case "ToolsSpellCheck"
                ' This control is passed as the owner window for the spell-check dialog.
                Me.uxTextControl.SpellCheck(DirectCast(Me, System.Windows.Forms.IWin32Window))
            ' The key is matched exactly as spelled here, so the command must be defined with the
            ' same spelling.
            Case "ToolsThesuarusCheck"
                Me.uxTextControl.ThesaurusCheck()
            Case "ToolsDocumentStatistics"
                Me.uxTextControl.Statistics()
            Case "TableInsertTable"
                Me.uxTextControl.InsertTable()
            Case "TableInsertRows"
                Me.uxTextControl.InsertTableRows()
            Case "TableInsertColumns"
                Me.uxTextControl.InsertTableColumns()
            Case "TableDeleteTable"
                Me.uxTextControl.DeleteTable()
            Case "TableDeleteRows"
                Me.uxTextControl.DeleteRows()
            Case "TableDeleteColumns"
                Me.uxTextControl.DeleteColumns()
            Case "TableSelectTable"
                Me.uxTextControl.SelectTable()
            Case "TableSelectRow"
                Me.uxTextControl.SelectRow()
            Case "TableSelectCell"
                Me.uxTextControl.SelectCell()
            Case "TableGridLines"
                Me.uxTextControl.Tables.GridLines = Common.CJBool(e.Command.Checked)
            Case "TableProperties"
                Me.uxTextControl.FormatTable()
            Case "HeaderFooterSwitch"
                Me.uxTextControl.SwitchHeaderFooter()
            Case "HeaderFooterPrevious"
                Me.uxTextControl.MoveToPreviousHeaderFooter()
            Case "HeaderFooterNext"
                Me.uxTextControl.MoveToNextHeaderFooter()
            Case "HeaderFooterClose"
                Me.uxTextControl.ToggleHeaderFooter(True)
            Case Else
                ' Any key without a Case label lands here and shows a warning naming the key.
                MessageBox.Show("The menu item '" & e.Command.Key & "' is not implemented in this version.", "Command Not Available", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
        Me.uxTextControl.Focus()
    End Sub

    ''' <summary>
    ''' Each popup handler refreshes its menu's item states as the menu opens, so the states reflect
    ''' the editor at that moment.
    ''' </summary>
    Private Sub EditMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umEditMenu.Popup
        Me.pUpdateEditMenu()
    End Sub

    Private Sub InsertAutoText_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umInsertAutoTextMenu.Popup
        Me.pUpdateAutoTextMenu()
    End Sub

    Private Sub FormatMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umFormatMenu.Popup
        Me.pUpdateFormatMenu()
    End Sub

    Private Sub FormatListStyle_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umFormatListStyleMenu.Popup
        Me.pUpdateFormatListStyleMenu()
    End Sub

    Private Sub TableMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umTableMenu.Popup
        Me.pUpdateTableMenu()
    End Sub

    ''' <summary>
    ''' Errors the editor reports through this event are raised as exceptions from the handler.
    ''' </summary>
    Private Sub uxTextControl_ErrorOccurred(ByVal sender As Object, ByVal ex As System.Exception) Handles uxTextControl.ErrorOccurred
        Throw ex
    End Sub

    ''' <summary>
    ''' The editor raises this event when its undo, redo or clipboard state may have changed, so
    ''' edit items stay current between popups.
    ''' </summary>
    Private Sub uxTextControl_UpdateEditMenu(ByVal sender As Object) Handles uxTextControl.UpdateEditMenu
        Me.pUpdateEditMenu()
    End Sub

    ''' <summary>
    ''' Accepts only a DataRowView payload, and only when the source allows exactly Copy;
    ''' Grid_RowDrag offers Copy alone, so its drags qualify.
    ''' </summary>
    Private Sub uxTextControl_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles uxTextControl.DragEnter
        If e.Data.GetDataPresent("System.Data.DataRowView") And e.AllowedEffect = DragDropEffects.Copy Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The source table's name decides what is inserted: DatabaseSections rows become sections and
    ''' DatabaseFields rows become fields, while rows from any other table are ignored.
    ''' </summary>
    Private Sub uxTextControl_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles uxTextControl.DragDrop
        Dim objSection As TXTextControl.TextField
        Dim strSectionKey As String
        Dim objField As TXTextControl.TextField
        Dim strFieldKey As String

        If e.Data.GetDataPresent("System.Data.DataRowView") And e.AllowedEffect = DragDropEffects.Copy Then
            Select Case DirectCast(e.Data.GetData("System.Data.DataRowView"), DataRowView).Row.Table.TableName
                Case "DatabaseSections"
                    strSectionKey = DirectCast(e.Data.GetData("System.Data.DataRowView"), DataRowView)("SectionKey")
                    ' Header/footer editing is closed first so that the placeholder goes into the
                    ' main text.
                    If Me.uxTextControl.IsHeaderFooterActive Then Me.uxTextControl.ToggleHeaderFooter(True)
                    objSection = Me.uxTextControl.InsertDatabaseSection(strSectionKey)

                Case "DatabaseFields"
                    strFieldKey = DirectCast(e.Data.GetData("System.Data.DataRowView"), DataRowView)("FieldKey")
                    If Me.uxTextControl.IsHeaderFooterActive Then Me.uxTextControl.ToggleHeaderFooter(True)
                    objField = Me.uxTextControl.InsertDatabaseField(strFieldKey)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each context menu gets fixed Undo/Redo captions every time it is shown, rather than the
    ''' action-named captions that pUpdateEditMenu produces.
    ''' </summary>
    Private Sub uxTextControl_ImageRightClicked(ByVal sender As Object, ByVal e As BRIROTEC.BRIROTECTextControl.ImageEventArgs) Handles uxTextControl.ImageRightClicked
        umcImage.Commands("EditUndo").Text = "&Undo"
        umcImage.Commands("EditRedo").Text = "&Redo"
        umcImage.Commands("FormatImage").Text = "&Properties..."
        umcImage.Show()
    End Sub

    Private Sub uxTextControl_TextFrameRightClicked(ByVal sender As Object, ByVal e As BRIROTEC.BRIROTECTextControl.TextFrameEventArgs) Handles uxTextControl.TextFrameRightClicked
        umcTextFrame.Commands("EditUndo").Text = "&Undo"
        umcTextFrame.Commands("EditRedo").Text = "&Redo"
        umcTextFrame.Show()
    End Sub

    Private Sub uxTextControl_TextRightClicked(ByVal sender As Object, ByVal e As BRIROTEC.BRIROTECTextControl.TextEventArgs) Handles uxTextControl.TextRightClicked
        umcText.Commands("EditUndo").Text = "&Undo"
        umcText.Commands("EditRedo").Text = "&Redo"
        umcText.Show()
    End Sub

    Private Sub uxTextControl_TableRightClicked(ByVal sender As Object, ByVal e As BRIROTEC.BRIROTECTextControl.TableEventArgs) Handles uxTextControl.TableRightClicked
        umcTable.Commands("EditUndo").Text = "&Undo"
        umcTable.Commands("EditRedo").Text = "&Redo"
        umcTable.Show()
    End Sub

    ''' <summary>
    ''' Only left-button drags that start on a data record row start a drag; the row's DataRowView
    ''' is the payload that DragEnter and DragDrop look for by type name.
    ''' </summary>
    Private Sub Grid_RowDrag(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowDragEventArgs) Handles uxTIFields.RowDrag
        If e.Button = MouseButtons.Left AndAlso DirectCast(sender, Janus.Windows.GridEX.GridEX).GetRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            DirectCast(sender, Janus.Windows.GridEX.GridEX).DoDragDrop(DirectCast(DirectCast(sender, Janus.Windows.GridEX.GridEX).GetRow.DataRow, DataRowView), DragDropEffects.Copy)
        End If
    End Sub

    ''' <summary>
    ''' An empty key opens the dialog in create mode. An empty result skips the refresh; otherwise
    ''' the grid is reloaded and the new key is found and scrolled to the top.
    ''' </summary>
    Private Sub uxTINewField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxTINewField.Click
        Dim strKey As String
        strKey = Database.EditDatabaseField(Me, String.Empty, Me._DatabasePath, Me._ProjectSystemID, Me._ContactID, Me._InvoiceID)
        If strKey.Length > 0 Then
            Me.pUpdateTemplateFieldList()
            Me.uxTIFields.Find(Me.uxTIFields.RootTable.Columns("FieldKey"), Janus.Windows.GridEX.ConditionOperator.Equal, strKey, 0, 1)
            ' Making the found row the first visible row brings it into view after the reload.
            Me.uxTIFields.FirstRow = Me.uxTIFields.Row
        End If
    End Sub

    ''' <summary>
    ''' The current row's FieldKey is passed in, and the key the dialog returns is the one searched
    ''' for after the reload.
    ''' </summary>
    Private Sub uxTIFields_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles uxTIFields.ColumnButtonClick
        Dim strKey As String

        strKey = Me.uxTIFields.GetValue("FieldKey")
        strKey = Database.EditDatabaseField(Me, strKey, Me._DatabasePath, Me._ProjectSystemID, Me._ContactID, Me._InvoiceID)
        If strKey.Length > 0 Then
            Me.pUpdateTemplateFieldList()
            Me.uxTIFields.Find(Me.uxTIFields.RootTable.Columns("FieldKey"), Janus.Windows.GridEX.ConditionOperator.Equal, strKey, 0, 1)
            Me.uxTIFields.FirstRow = Me.uxTIFields.Row
        End If

    End Sub

    ''' <summary>
    ''' Each selected value picks a width and height pair. "850" and "1100" use the same two numbers
    ''' swapped, and "1700" pairs with 1100. Any other value leaves sizOriginal at its default of 0
    ''' by 0, which is still assigned.
    ''' </summary>
    Private Sub uxPageWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxPageWidth.SelectedIndexChanged
        Dim sizOriginal As Size

        Select Case Me.uxPageWidth.SelectedValue
            Case "850"
                sizOriginal = New Size(850, 1100)
            Case "1100"
                sizOriginal = New Size(1100, 850)
            Case "1400"
                sizOriginal = New Size(1400, 850)
            Case "1700"
                sizOriginal = New Size(1700, 1100)
        End Select

        Me.uxTextControl.PageSize = sizOriginal

    End Sub

    ''' <summary>
    ''' Toggles whether the editor displays database field names, following the checkbox state.
    ''' </summary>
    Private Sub uxTIShowFieldNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxTIShowFieldNames.CheckedChanged
        Me.uxTextControl.ShowDatabaseFields = Me.uxTIShowFieldNames.Checked
    End Sub

End Class
