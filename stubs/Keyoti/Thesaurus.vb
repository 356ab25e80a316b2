' Stand-in for Keyoti Thesaurus (WinForms): the synonym dialog for the selected word and its adapter
' for TX Text Control. Synonyms come from the MyThes data (see Dictionaries.vb).
Namespace Keyoti.Thesaurus.Windows

    ' Reaches the TX control through its public members only.
    Public Class ThesaurusTXAdapter
        Private ReadOnly _TextControl As TXTextControl.TextControl

        Public Sub New(ByVal textControl As TXTextControl.TextControl)
            _TextControl = textControl
        End Sub

        Public Property SelectedText() As String
            Get
                Return _TextControl.Selection.Text
            End Get
            Set(ByVal value As String)
                _TextControl.Selection.Text = value
            End Set
        End Property
    End Class

    ' Lists the synonyms of the selected word; Replace puts the chosen one in its place and keeps
    ' the spaces selected around the word.
    Public Class Thesaurus
        Inherits System.ComponentModel.Component

        Public Property TextComponent() As ThesaurusTXAdapter

        Public Function ShowDialog() As DialogResult
            Dim selected As String = TextComponent.SelectedText
            Dim word As String = selected.Trim()
            Dim lead As Integer = selected.Length - selected.TrimStart().Length
            Using form As New Form, list As New ListBox, replace As New Button, cancel As New Button
                form.Text = "Thesaurus - " & word
                form.FormBorderStyle = FormBorderStyle.FixedDialog
                form.StartPosition = FormStartPosition.CenterParent
                form.ClientSize = New Size(330, 220)
                list.SetBounds(10, 10, 210, 200)
                list.Items.AddRange(Keyoti.Dictionaries.Synonyms(word).Cast(Of Object).ToArray())
                If list.Items.Count = 0 Then list.Items.Add("(no synonyms found)") : replace.Enabled = False
                replace.Text = "&Replace"
                replace.DialogResult = DialogResult.OK
                replace.SetBounds(230, 10, 90, 25)
                cancel.Text = "Cancel"
                cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(230, 40, 90, 25)
                form.Controls.AddRange(New Control() {list, replace, cancel})
                form.AcceptButton = replace
                form.CancelButton = cancel
                list.SelectedIndex = 0
                Dim result As DialogResult = form.ShowDialog()
                If result = DialogResult.OK Then
                    TextComponent.SelectedText = selected.Substring(0, lead) & CStr(list.SelectedItem) & selected.Substring(lead + word.Length)
                End If
                Return result
            End Using
        End Function
    End Class

End Namespace
