' Routes command-bar clicks, menu popups and text-control events to uxTextControl and to the
' p-prefixed helpers of this form. Nearly every handler wraps its work in Try/Catch and passes
' failures to pHandleError; the ErrorOccurred handler instead builds and shows its own message
' box. Opening or saving a template shows the template panel. Changing the database, project or
' filter controls in that panel triggers cascading list refreshes. Rows dragged from the sections
' and fields grids travel as DataRowView objects, and the drop handler turns them into inserted
' database sections or fields.
Imports System.Text
Partial Friend Class DocumentForm
    Inherits System.Windows.Forms.Form

#Region " Command Bar Code "

    ''' <summary>
    ''' Dispatches purely on e.Command.Key, so each key string here must match the key defined on
    ''' the command exactly. A key with no matching Case falls to the warning in Case Else. After
    ''' any branch completes, focus returns to the text control.
    ''' </summary>
    Private Sub MenuToolbar_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ucFormCommandManager.CommandClick
        Try
            ' Processes queued window messages before the selected command starts its own work.
            System.Windows.Forms.Application.DoEvents()

            Select Case e.Command.Key

                'File
                Case "FileNewDocument"
                    pNewDocument()

                Case "FileNewTemplate"
                    pNewTemplate()

                Case "FileOpenDocument"
                    pOpenDocument()

                Case "FileOpenTemplate"
                    pOpenTemplate()

                Case "FileSave"
                    ' One save command serves both kinds of file: IsTemplate picks template
                    ' saving, otherwise the ordinary document save runs.
                    If uxTextControl.IsTemplate Then
                        uxTextControl.SaveTemplate()
                    Else
                        uxTextControl.SaveDocument()
                    End If

                Case "FileSaveAs"
                    uxTextControl.SaveDocumentAs()

                Case "FileExportPDF"
                    uxTextControl.ExportToPDF()

                Case "FilePrint"
                    uxTextControl.PrintDocument()

                Case "FilePrintPreview"
                    uxTextControl.PrintDocument(True)

                Case "FilePageSetup"
                    uxTextControl.PageSetup()

                Case "FileClose"
                    Me.Close()

                Case "SaveDocAsTemplate"
                    uxTextControl.SaveDocumentAsTemplate()

                Case "FileTemplateManager"
                    Database.ShowTemplateManager(Me)

                'Edit
                Case "EditUndo"
                    uxTextControl.Undo()

                Case "EditRedo"
                    uxTextControl.Redo()

                Case "EditCut"
                    uxTextControl.Cut()

                Case "EditCopy"
                    uxTextControl.Copy()

                Case "EditPaste"
                    uxTextControl.Paste()

                Case "EditDelete"
                    uxTextControl.Delete()

                Case "EditSelectAll"
                    uxTextControl.SelectAll()

                Case "EditFind"
                    uxTextControl.Find()

                Case "EditFindReplace"
                    uxTextControl.Replace()


                'View
                Case "ViewNormalLayout"
                    uxTextControl.ViewMode = TXTextControl.ViewMode.Normal

                Case "ViewPageLayout"
                    uxTextControl.ViewMode = TXTextControl.ViewMode.PageView

                Case "ViewHeadersFooters"
                    ' The checked state is converted with Common.CJBool and negated. An unchecked
                    ' command therefore passes True, the same argument sent by HeaderFooterClose
                    ' and before a drop while IsHeaderFooterActive is set.
                    uxTextControl.ToggleHeaderFooter(Not Common.CJBool(e.Command.Checked))

                Case "ViewStatusbar"
                    ' Status bar and ruler visibility follow the command's checked state directly,
                    ' without negation.
                    uxTextControl.StatusBar.Visible = Common.CJBool(e.Command.Checked)

                Case "ViewRulerbar"
                    uxTextControl.RulerBar.Visible = Common.CJBool(e.Command.Checked)

                Case "ViewZoom25"
                    ' The zoom commands set fixed percentages from 25 to 300. Page width and whole
                    ' page leave the factor for the control to compute.
                    uxTextControl.ZoomFactor = 25

                Case "ViewZoom50"
                    uxTextControl.ZoomFactor = 50

                Case "ViewZoom75"
                    uxTextControl.ZoomFactor = 75

                Case "ViewZoom100"
                    uxTextControl.ZoomFactor = 100

                Case "ViewZoom150"
                    uxTextControl.ZoomFactor = 150

                Case "ViewZoom200"
                    uxTextControl.ZoomFactor = 200

                Case "ViewZoom300"
                    uxTextControl.ZoomFactor = 300

                Case "ViewZoomPageWidth"
                    uxTextControl.ZoomToPageWidth()

                Case "ViewZoomWholePage"
                    uxTextControl.ZoomToWholePage()

                'Insert
                Case "InsertFile"
                    uxTextControl.InsertFile()

                Case "InsertImage"
                    uxTextControl.InsertImage()

                Case "InsertField"
                    ' Adds a default, unconfigured TextField through the control's TextFields
                    ' collection.
                    uxTextControl.TextFields.Add(New TXTextControl.TextField)

                Case "InsertTextFrame"
                    uxTextControl.InsertTextFrame()

                Case "InsertPageBreak"
                    uxTextControl.InsertPageBreak()

                ' This key belongs to the submenu parent. The empty branch keeps opening it from
                ' reaching the Case Else warning.
                Case "InsertAutoTextMenu"

                Case "InsertAutoTextAuto1"
                    ' Auto1 through Auto9 map to AutoInsertText members only by this table.
                    ' Changing a key's number changes what gets inserted, for example Auto2
                    ' inserts PageXofY.
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.DashPageDash)

                Case "InsertAutoTextAuto2"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.PageXofY)

                Case "InsertAutoTextAuto3"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.PageNumber)

                Case "InsertAutoTextAuto4"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.CurrentDateTime)

                Case "InsertAutoTextAuto5"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.Filename)

                Case "InsertAutoTextAuto6"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.FilePath)

                Case "InsertAutoTextAuto7"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.PageCount)

                Case "InsertAutoTextAuto8"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.CurrentDate)

                Case "InsertAutoTextAuto9"
                    uxTextControl.InsertAutoText(BRIROTECTextControl.AutoInsertText.CurrentTime)

                    'Format
                Case "FormatCharacter"
                    uxTextControl.FormatCharacter()

                Case "FormatParagraph"
                    uxTextControl.FormatParagraph()

                Case "FormatTabs"
                    uxTextControl.FormatTabs()

                Case "FormatHeadersFooters"
                    uxTextControl.FormatHeadersFooters()

                Case "FormatStyles"
                    uxTextControl.FormatStyles()

                Case "FormatImage"
                    uxTextControl.FormatImage()

                Case "FormatListStyleAttributes"
                    uxTextControl.FormatListAttributes()

                Case "FormatListStyleIncreaseLevel"
                    uxTextControl.IncreaseListIndent()

                Case "FormatListStyleDecreaseLevel"
                    uxTextControl.DecreaseListIndent()

                Case "FormatListStyleFormat1"
                    ' Format1 through Format6 pass the numbers 1 to 6 straight into
                    ' FormatListStyle. The digit in the key is the value assigned.
                    uxTextControl.FormatListStyle = 1

                Case "FormatListStyleFormat2"
                    uxTextControl.FormatListStyle = 2

                Case "FormatListStyleFormat3"
                    uxTextControl.FormatListStyle = 3

                Case "FormatListStyleFormat4"
                    uxTextControl.FormatListStyle = 4

                Case "FormatListStyleFormat5"
                    uxTextControl.FormatListStyle = 5

                Case "FormatListStyleFormat6"
                    uxTextControl.FormatListStyle = 6

                Case "FormatTextColor"
                    uxTextControl.FormatTextColor()

                Case "FormatTextHighlightColor"
                    uxTextControl.FormatTextBackgroundColor()

                    'Tools
                Case "ToolsSpellCheck"
                    uxTextControl.SpellCheck(Me)

                ' The key is matched exactly as spelled here, so the command definition must carry
                ' the same spelling.
                Case "ToolsThesuarusCheck"
                    uxTextControl.ThesaurusCheck()

                Case "ToolsDocumentStatistics"
                    uxTextControl.Statistics()

                    'Table
                Case "TableInsertTable"
                    uxTextControl.InsertTable()

                Case "TableInsertRows"
                    uxTextControl.InsertTableRows()

                Case "TableInsertColumns"
                    uxTextControl.InsertTableColumns()

                Case "TableDeleteTable"
                    uxTextControl.DeleteTable()

                Case "TableDeleteRows"
                    uxTextControl.DeleteRows()

                Case "TableDeleteColumns"
                    uxTextControl.DeleteColumns()

                Case "TableSelectTable"
                    uxTextControl.SelectTable()

                Case "TableSelectRow"
                    uxTextControl.SelectRow()

                Case "TableSelectCell"
                    uxTextControl.SelectCell()

                Case "TableGridLines"
                    ' Grid line display follows the command's checked state after conversion by
                    ' Common.CJBool.
                    uxTextControl.Tables.GridLines = Common.CJBool(e.Command.Checked)

                Case "TableProperties"
                    uxTextControl.FormatTable()

                    'Header Footer
                Case "HeaderFooterSwitch"
                    uxTextControl.SwitchHeaderFooter()

                Case "HeaderFooterPrevious"
                    uxTextControl.MoveToPreviousHeaderFooter()

                Case "HeaderFooterNext"
                    uxTextControl.MoveToNextHeaderFooter()

                Case "HeaderFooterClose"
                    ' Passing True here matches the call made before drops when header/footer
                    ' editing is active.
                    uxTextControl.ToggleHeaderFooter(True)

                Case Else
                    ' Any unlisted key, including one added to the command bar but not here,
                    ' produces this warning and then still reaches the Focus call.
                    System.Windows.Forms.MessageBox.Show("The menu item '" & e.Command.Key & "' is not implemented in this version.", "Command Not Available", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select

            uxTextControl.Focus()

        Catch ex As Exception
            ' When a command throws, the Focus call is skipped and the exception goes to
            ' pHandleError.
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each popup handler refreshes its menu's item states just before the menu is displayed. Each
    ''' one delegates to the matching pUpdate helper under the same error handling.
    ''' </summary>
    Private Sub EditMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umEditMenu.Popup
        Try
            pUpdateEditMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub InsertMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umInsertMenu.Popup
        Try
            pUpdateInsertMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub InsertAutoText_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umInsertAutoTextMenu.Popup
        Try
            pUpdateAutoTextMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub ViewMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umViewMenu.Popup
        Try
            pUpdateViewMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub FormatMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umFormatMenu.Popup
        Try
            pUpdateFormatMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub FormatListStyle_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umFormatListStyleMenu.Popup
        Try
            pUpdateFormatListStyleMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub TableMenu_Popup(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles umTableMenu.Popup
        Try
            pUpdateTableMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

#Region " TextControl "

    ''' <summary>
    ''' Sets the window title and shows or hides the template panel. For a saved template, it also
    ''' tries to preselect the database found two folders above the template's folder.
    ''' </summary>
    Private Sub uxTextControl_DocumentOpened(ByVal sender As Object, ByVal template As Boolean) Handles uxTextControl.DocumentOpened
        Try
            Me.Text = uxTextControl.DocumentTitle

            If template = True Then

                ' A template with no file path yet skips database preselection but still shows the
                ' panel.
                If uxTextControl.FilePath.Length > 0 Then
                ' GetParent yields the file's folder and each Parent climbs one level. For
                ' C:\Data\Proj\Templates\Letters\a.tx the result is C:\Data\Proj\Backend.mdb. A
                ' path with too few folders yields a Nothing Parent, and the resulting exception
                ' goes to pHandleError.
                Dim DatabasePath As String = System.IO.Path.Combine(System.IO.Directory.GetParent(uxTextControl.FilePath).Parent.Parent.FullName, "Backend.mdb")

                'Select Database
                For Each Item As Janus.Windows.EditControls.UIComboBoxItem In uxTIDatabase.Items
                    ' Only an item whose value equals the computed path exactly gets selected;
                    ' otherwise the current selection stays. Selecting an item raises
                    ' SelectedIndexChanged, which refreshes the project and field lists.
                    If Item.Value = DatabasePath Then
                        uxTIDatabase.SelectedValue = DatabasePath
                        Exit For
                    End If
                Next
                End If

                ' Visible and Closed are always set as a pair so the panel's two states stay
                ' consistent.
                uxTemplatePanel.Visible = True
                uxTemplatePanel.Closed = False
            Else
                uxTemplatePanel.Visible = False
                uxTemplatePanel.Closed = True
            End If

        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub uxTextControl_DocumentSaved(ByVal sender As Object) Handles uxTextControl.DocumentSaved
        Try
            Me.Text = uxTextControl.DocumentTitle

            ' The stream type used for the save decides panel visibility. InternalUnicodeFormat
            ' hides it and InternalFormat shows it. Any other type leaves the panel as it was.
            Select Case uxTextControl.FileSreamType
                Case TXTextControl.StreamType.InternalUnicodeFormat
                    uxTemplatePanel.Visible = False
                    uxTemplatePanel.Closed = True

                Case TXTextControl.StreamType.InternalFormat
                    uxTemplatePanel.Visible = True
                    uxTemplatePanel.Closed = False
                Case Else

            End Select

        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles errors reported by the text control itself, with no Try block around it. The dialog
    ''' shows the message, a blank line, a stack trace heading and the trace.
    ''' </summary>
    Private Sub uxTextControl_ErrorOccurred(ByVal sender As Object, ByVal ex As System.Exception) Handles uxTextControl.ErrorOccurred
        Dim sbr As New StringBuilder
        sbr.Append("Error Message: " & ex.Message)
        sbr.Append(Environment.NewLine)
        sbr.Append(Environment.NewLine)
        sbr.Append("** Stack Trace **")
        sbr.Append(Environment.NewLine)
        sbr.Append(ex.StackTrace)

        System.Windows.Forms.MessageBox.Show(sbr.ToString(), "BRIROTEC Word Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        ' Processes pending messages once the dialog has been dismissed.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Lets the text control request the same edit-menu refresh that runs when the Edit menu pops
    ''' up.
    ''' </summary>
    Private Sub uxTextControl_UpdateEditMenu(ByVal sender As Object) Handles uxTextControl.UpdateEditMenu
        Try
            pUpdateEditMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub uxTextControl_UpdateHeaderFooterMenu(ByVal sender As Object, ByVal close As Boolean) Handles uxTextControl.UpdateHeaderFooterMenu
        Try
            ' The close flag hides the header/footer toolbar while leaving header/footer mode and
            ' shows it on entry, before the menu state is refreshed.
            umHeaderFooterToolbar.Visible = Not close
            pUpdateHeaderFooterMenu()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub uxTextControl_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles uxTextControl.DragEnter
        Try
            ' Accepts only a DataRowView payload whose allowed effect is exactly Copy. A source
            ' offering Copy together with Move would be refused, while Grid_RowDrag offers Copy
            ' alone.
            If e.Data.GetDataPresent("System.Data.DataRowView") And (e.AllowedEffect = DragDropEffects.Copy) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    Private Sub uxTextControl_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles uxTextControl.DragDrop
        Try
            ' Repeats the DragEnter test so a drop only acts on the payload that DragEnter
            ' accepted.
            If e.Data.GetDataPresent("System.Data.DataRowView") And (e.AllowedEffect = DragDropEffects.Copy) Then

                Dim dataview As DataRowView = CType(e.Data.GetData("System.Data.DataRowView"), DataRowView)
                Dim tableName As String = dataview.Row.Table.TableName

                Dim Section As TXTextControl.TextField
                Dim SectionKey As String

                Dim Field As TXTextControl.TextField
                Dim FieldKey As String

                ' The source table's name tells which grid the row came from. Rows from any other
                ' table are ignored.
                Select Case tableName
                    Case "DatabaseSections"
                        ' CStr on a DBNull key throws InvalidCastException, which ends up in
                        ' pHandleError. Header/footer editing is left first so the section lands
                        ' in the main text.
                        SectionKey = CStr(dataview.Item("SectionKey"))
                        If uxTextControl.IsHeaderFooterActive Then uxTextControl.ToggleHeaderFooter(True)
                        Section = uxTextControl.InsertDatabaseSection(SectionKey)

                    Case "DatabaseFields"
                        ' Same pattern as sections: read the key, leave header/footer editing if
                        ' active, then insert the field.
                        FieldKey = CStr(dataview.Item("FieldKey"))
                        If uxTextControl.IsHeaderFooterActive Then uxTextControl.ToggleHeaderFooter(True)
                        Field = uxTextControl.InsertDatabaseField(FieldKey)
                End Select

            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each right-click handler resets the Undo and Redo captions on its own context menu and then
    ''' shows it. The &amp; marks the access key letter, and the image menu also relabels
    ''' FormatImage as Properties.
    ''' </summary>
    Private Sub uxTextControl_ImageRightClicked(ByVal sender As Object, ByVal e As BRIROTECTextControl.ImageEventArgs) Handles uxTextControl.ImageRightClicked
        Try
            umcImage.Commands("EditUndo").Text = "&Undo"
            umcImage.Commands("EditRedo").Text = "&Redo"
            umcImage.Commands("FormatImage").Text = "&Properties..."
            umcImage.Show()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    Private Sub uxTextControl_TextFrameRightClicked(ByVal sender As Object, ByVal e As BRIROTECTextControl.TextFrameEventArgs) Handles uxTextControl.TextFrameRightClicked
        Try
            umcTextFrame.Commands("EditUndo").Text = "&Undo"
            umcTextFrame.Commands("EditRedo").Text = "&Redo"
            umcTextFrame.Show()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    Private Sub uxTextControl_TextRightClicked(ByVal sender As Object, ByVal e As BRIROTECTextControl.TextEventArgs) Handles uxTextControl.TextRightClicked
        Try
            umcText.Commands("EditUndo").Text = "&Undo"
            umcText.Commands("EditRedo").Text = "&Redo"
            umcText.Show()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    Private Sub uxTextControl_TableRightClicked(ByVal sender As Object, ByVal e As BRIROTECTextControl.TableEventArgs) Handles uxTextControl.TableRightClicked
        Try
            umcTable.Commands("EditUndo").Text = "&Undo"
            umcTable.Commands("EditRedo").Text = "&Redo"
            umcTable.Show()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

#Region " Template Manager "

    ''' <summary>
    ''' A database change refreshes the project list before the template field and section lists, so
    ''' dependent lists load after the projects.
    ''' </summary>
    Private Sub Database_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIDatabase.SelectedIndexChanged
        Try
            pUpdateProjectList()
            pUpdateTemplateFieldSectionList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A project change reloads both the contact and invoice lists, since each depends on the
    ''' chosen project.
    ''' </summary>
    Private Sub Project_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIProject.ValueChanged
        Try
            pUpdateContactList()
            pUpdateInvoiceList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each filter checkbox reloads only its own list.
    ''' </summary>
    Private Sub FilterContacts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIFilterContacts.CheckedChanged
        Try
            pUpdateContactList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub FilterInvoices_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIFilterInvoices.CheckedChanged
        Try
            pUpdateInvoiceList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub ShowFieldNames_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIShowFieldNames.CheckedChanged
        Try
            ' Toggles whether database fields display their names in the document, following the
            ' checkbox.
            uxTextControl.ShowDatabaseFields = uxTIShowFieldNames.Checked
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the sections and fields grids. Only a left-button drag of a Record row starts a
    ''' drop, so group or other non-record rows are skipped.
    ''' </summary>
    Private Sub Grid_RowDrag(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowDragEventArgs) Handles uxTISections.RowDrag, uxTIFields.RowDrag
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If CType(sender, Janus.Windows.GridEX.GridEX).GetRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    ' The row travels as a DataRowView with only Copy allowed. DoDragDrop wraps it
                    ' under its type's full name, which is the format string the drag handlers
                    ' test for.
                    CType(sender, Janus.Windows.GridEX.GridEX).DoDragDrop(CType(CType(sender, Janus.Windows.GridEX.GridEX).GetRow.DataRow, Data.DataRowView), DragDropEffects.Copy)
                End If
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

#End Region

End Class
