' Stand-in for Keyoti RapidSpell (WinForms): the spell-check dialog, the as-you-type checker, the
' two text-component interfaces and the adapter for TX Text Control. Words are checked by Hunspell
' (see Dictionaries.vb).
Namespace Keyoti.RapidSpell

    ' A text the dialog can walk through, select in and correct.
    Public Interface ISpellCheckableTextComponent
        ReadOnly Property Text() As String
        ReadOnly Property SelectionStart() As Integer
        ReadOnly Property SelectionLength() As Integer
        Property SelectedText() As String
        Sub [Select](ByVal start As Integer, ByVal length As Integer)
    End Interface

    ' A text the as-you-type checker watches.
    Public Interface IAYTTextBox
        ReadOnly Property Text() As String
        Event TextChanged As EventHandler
    End Interface

    ' Reaches the TX control through its public members only.
    Public Class TXTextControlAdapter
        Implements ISpellCheckableTextComponent, IAYTTextBox

        Private ReadOnly _TextControl As TXTextControl.TextControl

        Public Event TextChanged As EventHandler Implements IAYTTextBox.TextChanged

        Public Sub New(ByVal textControl As TXTextControl.TextControl)
            _TextControl = textControl
            AddHandler _TextControl.Changed, AddressOf pChanged
        End Sub

        Private Sub pChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent TextChanged(Me, e)
        End Sub

        Public ReadOnly Property Text() As String Implements ISpellCheckableTextComponent.Text, IAYTTextBox.Text
            Get
                ' The plain text export has CR LF line ends; selection positions count one character.
                Dim plain As String = Nothing
                _TextControl.Save(plain, TXTextControl.StringStreamType.PlainText)
                Return plain.Replace(ControlChars.CrLf, ControlChars.Lf)
            End Get
        End Property

        Public ReadOnly Property SelectionStart() As Integer Implements ISpellCheckableTextComponent.SelectionStart
            Get
                Return _TextControl.Selection.Start
            End Get
        End Property

        Public ReadOnly Property SelectionLength() As Integer Implements ISpellCheckableTextComponent.SelectionLength
            Get
                Return _TextControl.Selection.Length
            End Get
        End Property

        Public Property SelectedText() As String Implements ISpellCheckableTextComponent.SelectedText
            Get
                Return _TextControl.Selection.Text
            End Get
            Set(ByVal value As String)
                _TextControl.Selection.Text = value
            End Set
        End Property

        Public Sub [Select](ByVal start As Integer, ByVal length As Integer) Implements ISpellCheckableTextComponent.Select
            _TextControl.Selection = New TXTextControl.Selection(start, length)
        End Sub
    End Class

    ' Checks the selection (or the whole text) word by word and offers suggestions for each word
    ' not in the dictionary: Change, Ignore, Ignore All or Cancel.
    Public Class RapidSpellDialog
        Inherits System.ComponentModel.Component

        Private ReadOnly _IgnoredWords As New List(Of String)

        Public Property IgnoreXML() As Boolean
        Public Property ThirdPartyTextComponentToCheck() As ISpellCheckableTextComponent
        Public Property Modal() As Boolean
        Public Property ModalOwner() As IWin32Window

        Public Sub Check()
            Dim component As ISpellCheckableTextComponent = ThirdPartyTextComponentToCheck
            If component Is Nothing Then Exit Sub
            Dim position As Integer = 0
            Dim finish As Integer = component.Text.Length
            If component.SelectionLength > 0 Then
                position = component.SelectionStart
                finish = position + component.SelectionLength
            End If
            Do
                Dim word As Point = pNextMisspelt(component.Text, position, finish)
                If word.Y = 0 Then Exit Do
                Dim text As String = component.Text.Substring(word.X, word.Y)
                component.Select(word.X, word.Y)
                Using form As New SpellCheckForm(text, Dictionaries.Words.Suggest(text))
                    Dim result As DialogResult
                    If Modal AndAlso ModalOwner IsNot Nothing Then
                        result = form.ShowDialog(ModalOwner)
                    Else
                        result = form.ShowDialog()
                    End If
                    Select Case result
                        Case DialogResult.OK
                            component.SelectedText = form.Replacement
                            finish += form.Replacement.Length - word.Y
                            position = word.X + form.Replacement.Length
                        Case DialogResult.Ignore
                            If form.IgnoreAll Then _IgnoredWords.Add(text)
                            position = word.X + word.Y
                        Case Else
                            Exit Sub
                    End Select
                End Using
            Loop
            MessageBox.Show("The spelling check is complete.", "Spell Check", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        ' (start, length) of the next unknown word between position and finish; length 0 if none.
        Private Function pNextMisspelt(ByVal text As String, ByVal position As Integer, ByVal finish As Integer) As Point
            For Each word As Point In Dictionaries.FindWords(text, IgnoreXML)
                If word.X >= position AndAlso word.X + word.Y <= finish Then
                    Dim s As String = text.Substring(word.X, word.Y)
                    If Not _IgnoredWords.Contains(s) AndAlso Dictionaries.IsMisspelt(s) Then Return word
                End If
            Next
            Return Point.Empty
        End Function
    End Class

    ' Re-checks the watched text half a second after the typing stops and keeps the words not in
    ' the dictionary. It works in the background: if the dictionary cannot be read it stops
    ' checking (with a trace warning) rather than interrupt the editing.
    Public Class RapidSpellAsYouType
        Inherits System.ComponentModel.Component

        Private _TextComponent As IAYTTextBox
        Private WithEvents _Pause As New Timer With {.Interval = 500}
        Friend ReadOnly MisspeltWords As New List(Of String)

        Public Property IgnoreXML() As Boolean

        Public Property TextComponent() As IAYTTextBox
            Get
                Return _TextComponent
            End Get
            Set(ByVal value As IAYTTextBox)
                If _TextComponent IsNot Nothing Then RemoveHandler _TextComponent.TextChanged, AddressOf pChanged
                _TextComponent = value
                If _TextComponent IsNot Nothing Then AddHandler _TextComponent.TextChanged, AddressOf pChanged
            End Set
        End Property

        Private Sub pChanged(ByVal sender As Object, ByVal e As EventArgs)
            _Pause.Stop()
            _Pause.Start()
        End Sub

        Private Sub _Pause_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Pause.Tick
            _Pause.Stop()
            If _TextComponent Is Nothing Then Exit Sub
            Dim text As String = _TextComponent.Text
            Try
                MisspeltWords.Clear()
                For Each word As Point In Dictionaries.FindWords(text, IgnoreXML)
                    Dim s As String = text.Substring(word.X, word.Y)
                    If Dictionaries.IsMisspelt(s) AndAlso Not MisspeltWords.Contains(s) Then MisspeltWords.Add(s)
                Next
            Catch ex As Exception
                Trace.TraceWarning("Spell checking as you type stopped: " & ex.Message)
                TextComponent = Nothing
            End Try
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _Pause.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' The dialog for one unknown word: the suggestions, an editable "Change to" box and the buttons.
    Friend Class SpellCheckForm
        Inherits Form

        Private ReadOnly _ChangeTo As New TextBox
        Private ReadOnly _Suggestions As New ListBox
        Public IgnoreAll As Boolean

        Public Sub New(ByVal word As String, ByVal suggestions As IEnumerable(Of String))
            Text = "Spell Check"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False
            MaximizeBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(360, 220)
            Controls.Add(New Label With {.Text = "Not in dictionary: " & word, .Location = New Point(10, 10), .AutoSize = True})
            _ChangeTo.SetBounds(10, 35, 240, 20)
            _Suggestions.SetBounds(10, 60, 240, 150)
            _Suggestions.Items.AddRange(suggestions.Cast(Of Object).ToArray())
            _ChangeTo.Text = If(_Suggestions.Items.Count > 0, CStr(_Suggestions.Items(0)), word)
            AddHandler _Suggestions.SelectedIndexChanged, Sub() If _Suggestions.SelectedItem IsNot Nothing Then _ChangeTo.Text = CStr(_Suggestions.SelectedItem)
            Controls.Add(_ChangeTo)
            Controls.Add(_Suggestions)
            pAddButton("&Change", DialogResult.OK, 35, False)
            pAddButton("&Ignore", DialogResult.Ignore, 65, False)
            pAddButton("Ignore &All", DialogResult.Ignore, 95, True)
            CancelButton = pAddButton("Cancel", DialogResult.Cancel, 185, False)
        End Sub

        Public ReadOnly Property Replacement() As String
            Get
                Return _ChangeTo.Text
            End Get
        End Property

        Private Function pAddButton(ByVal caption As String, ByVal result As DialogResult, ByVal top As Integer, ByVal all As Boolean) As Button
            Dim b As New Button With {.Text = caption, .DialogResult = result}
            b.SetBounds(260, top, 90, 25)
            AddHandler b.Click, Sub() IgnoreAll = all
            Controls.Add(b)
            Return b
        End Function
    End Class

End Namespace
