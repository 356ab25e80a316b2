' Template and document editing in the form: the field and section handlers pass the currently
' selected database, project, contact and invoice to the Database editors, then rebuild the lists
' and scroll the matching grid to the key that comes back. The Show overloads choose the form's
' mode: a blank template, a blank document, an opened file, or a template merged against a
' back-end database and saved to a generated file name. Every handler and overload sends
' exceptions to pHandleError instead of letting them leave the event.
Imports System.IO
Imports TXTextControl

Partial Friend Class DocumentForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Passing an empty key asks the editor for a new field. A zero-length returned key skips both
    ''' the list rebuild and the grid selection.
    ''' </summary>
    Private Sub uxTINewField_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles uxTINewField.Click

        Try
            Dim key As String
            key = Database.EditDatabaseField( _
                Me, _
                String.Empty, _
                CStr(uxTIDatabase.SelectedValue), _
                CInt(uxTIProject.Value), _
                CInt(uxTIContact.Value), _
                CInt(uxTIInvoice.Value))

            If key.Length > 0 Then
                ' Update lists.
                pUpdateTemplateFieldSectionList()

                ' Searches the FieldKey column for the returned key. Setting FirstRow to the found
                ' Row then scrolls that row to the top of the grid.
                uxTIFields.Find(uxTIFields.RootTable.Columns("FieldKey"), Janus.Windows.GridEX.ConditionOperator.Equal, key, 0, 1)
                uxTIFields.FirstRow = uxTIFields.Row
            End If

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The current row's key is edited in place. Unlike the new-field handler, the lists are
    ''' rebuilt whatever key comes back, and only the selection depends on a non-empty key.
    ''' </summary>
    Private Sub uxTIFields_ColumnButtonClick(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles uxTIFields.ColumnButtonClick

        Try
            Dim key As String
            key = CStr(uxTIFields.GetValue("FieldKey"))

            ' Edit the database field.
            key = Database.EditDatabaseField( _
                Me, _
                key, _
                CStr(uxTIDatabase.SelectedValue), _
                CInt(uxTIProject.Value), _
                CInt(uxTIContact.Value), _
                CInt(uxTIInvoice.Value))

            ' Update lists.
            pUpdateTemplateFieldSectionList()

            If key.Length > 0 Then
                uxTIFields.Find(uxTIFields.RootTable.Columns("FieldKey"), Janus.Windows.GridEX.ConditionOperator.Equal, key, 0, 1)
                uxTIFields.FirstRow = uxTIFields.Row
            End If

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the new-field handler, but against the sections grid and its SectionKey column.
    ''' </summary>
    Private Sub uxTINewSection_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles uxTINewSection.Click

        Try
            Dim key As String
            key = Database.EditDatabaseSection( _
                Me, _
                String.Empty, _
                CStr(uxTIDatabase.SelectedValue), _
                CInt(uxTIProject.Value), _
                CInt(uxTIContact.Value), _
                CInt(uxTIInvoice.Value))

            If key.Length > 0 Then
                ' Update lists.
                pUpdateTemplateFieldSectionList()

                uxTISections.Find(uxTISections.RootTable.Columns("SectionKey"), Janus.Windows.GridEX.ConditionOperator.Equal, key, 0, 1)
                uxTISections.FirstRow = uxTISections.Row
            End If

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The sections list is rebuilt even when an empty key is returned, and the row is reselected
    ''' only for a non-empty key.
    ''' </summary>
    Private Sub uxTISections_ColumnButtonClick(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles uxTISections.ColumnButtonClick

        Try
            Dim key As String
            key = CStr(uxTISections.GetValue("SectionKey"))

            ' Edit the database section.
            key = Database.EditDatabaseSection( _
                Me, _
                key, _
                CStr(uxTIDatabase.SelectedValue), _
                CInt(uxTIProject.Value), _
                CInt(uxTIContact.Value), _
                CInt(uxTIInvoice.Value))

            ' Update lists.
            pUpdateTemplateFieldSectionList()

            If key.Length > 0 Then
                uxTISections.Find(uxTISections.RootTable.Columns("SectionKey"), Janus.Windows.GridEX.ConditionOperator.Equal, key, 0, 1)
                uxTISections.FirstRow = uxTISections.Row
            End If

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The parameterless call shadows the base Show and opens the form in plain document mode.
    ''' </summary>
    Public Overloads Sub Show()

        Try
            Show(False)
        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both modes make the save-as-template menu item visible. The base Show runs before the text
    ''' control gets new content and focus, because WinForms Focus has no effect on a control whose
    ''' form is not yet visible.
    ''' </summary>
    Public Overloads Sub Show(ByVal templateForm As Boolean)

        Try
            If (templateForm) Then

                ' Show the template panel and new document.
                uxTemplatePanel.Visible = True
                Me.umSaveDocAsTemplate.Visible = Janus.Windows.UI.InheritableBoolean.True
                MyBase.Show()
                uxTextControl.NewTemplate()
                uxTextControl.Focus()

            Else

                ' Hide the template panel and show a new document.
                uxTemplatePanel.Visible = False
                ' Document mode hides the template panel and also marks it closed. Template mode
                ' only makes it visible.
                uxTemplatePanel.Closed = True
                Me.umSaveDocAsTemplate.Visible = Janus.Windows.UI.InheritableBoolean.True
                MyBase.Show()
                uxTextControl.NewDocument()
                uxTextControl.Focus()

            End If

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    Public Overloads Sub Show(ByVal filePath As String, ByVal fileType As StreamType)

        Try
            ' The internal Unicode format opens as a document and the internal format as a template;
            ' any other type opens nothing and leaves the form hidden, while focus and the
            ' field-name setting below still run.
            Select Case fileType
                Case StreamType.InternalUnicodeFormat
                    uxTemplatePanel.Visible = False
                    uxTemplatePanel.Closed = True
                    MyBase.Show()
                    uxTextControl.OpenDocument(filePath, fileType)

                ' Opening in the internal format shows the template panel, so the file is treated
                ' as an editable template.
                Case StreamType.InternalFormat ' template extention.
                    uxTemplatePanel.Visible = True
                    MyBase.Show()
                    uxTextControl.OpenTemplate(filePath, fileType)

            End Select

            ' Set focus.
            uxTextControl.Focus()

            ' Show field names preference.
            uxTextControl.ShowDatabaseFields = uxTIShowFieldNames.Checked

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The merge overload stores the template in Common.Template, merges it and, for most types,
    ''' saves the result as a new file.
    ''' </summary>
    Public Overloads Sub Show(ByVal template As TemplateData)

        Try
            ' Store the template.
            Common.Template = template

            ' Get back-end database path.
            Dim backEndDB As String = Path.Combine( _
                    Path.GetDirectoryName( _
                      Path.GetDirectoryName( _
                        Path.GetDirectoryName(template.TemplateFile))), "Backend.mdb")

            ' Filename to projects or contacts database.
            ' This will be used to save the file to the
            ' appropriate folder.
            Dim prjCntFilename As String

            ' Hide the template panel.
            uxTemplatePanel.Visible = False

            ' Show the form.
            MyBase.Show()
            ' The back-end path is three directory levels above the template file. For example,
            ' root\a\b\t.tx becomes root\a\b, then root\a, then root, giving root\Backend.mdb. The
            ' generated file names below use root as their base folder. The merge runs only after
            ' the form is shown.
            uxTextControl.DatabaseMerge(template.TemplateFile, backEndDB, _
                template.ProjectID, template.ContactID, template.InvoiceID)

            ' Save the file.
            Select Case template.TemplateType

                ' Project contract.
                Case TemplateData.TemplateTypes.ProjectContract, _
                    TemplateData.TemplateTypes.ProjectGeneral, _
                    TemplateData.TemplateTypes.ContactContract, _
                    TemplateData.TemplateTypes.ContactGeneral

                    ' Get the filename.
                    prjCntFilename = pGetNextContractFileName(Path.GetDirectoryName(backEndDB), template.ProjectID)

                    ' Save the file.
                    uxTextControl.SaveDocument(prjCntFilename, StreamType.InternalUnicodeFormat)

                ' A letter is merged but not saved, so it stays only in the editor. Template types
                ' not listed in this Select are also left unsaved.
                Case TemplateData.TemplateTypes.Letter
                    ' This type doesn't have a file name.

                Case TemplateData.TemplateTypes.ProjectInvoice

                    ' Get the filename.
                    prjCntFilename = pGetNextInvoiceFileName(Path.GetDirectoryName(backEndDB), template.ProjectID, template.InvoiceID)

                    ' Save the file.
                    uxTextControl.SaveDocument(prjCntFilename, StreamType.InternalUnicodeFormat)
            End Select

        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Previews the template with the same database and ID selectors used by the field and section
    ''' editors. If a selector's Value is Nothing, CInt turns it into 0.
    ''' </summary>
    Private Sub uxTIShowData_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles uxTIShowData.Click

        Try
            uxTextControl.PreviewTemplate(CStr(uxTIDatabase.SelectedValue), CInt(uxTIProject.Value), _
                CInt(uxTIContact.Value), CInt(uxTIInvoice.Value))
        Catch ex As System.Exception
            Me.pHandleError(ex)
        End Try

    End Sub
End Class
