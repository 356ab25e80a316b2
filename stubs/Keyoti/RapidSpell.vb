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

    ' A text the as-you-type checker watches and marks misspelt words in.
    Public Interface IAYTTextBox
        ReadOnly Property Text() As String
        Event TextChanged As EventHandler
        ' Marks the words at the (start, length) pairs of Text on the screen, and only there.
        Sub MarkWords(ByVal words As List(Of Point))
    End Interface

    ' Reaches the TX control through its public members, and the text box of its main text (the
    ' stand-in's own) to mark words on.
    Public Class TXTextControlAdapter
        Implements ISpellCheckableTextComponent, IAYTTextBox

        Private ReadOnly _TextControl As TXTextControl.TextControl
        Private _Marks As WordMarks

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

        Public Sub MarkWords(ByVal words As List(Of Point)) Implements IAYTTextBox.MarkWords
            If _Marks Is Nothing Then _Marks = New WordMarks(_TextControl.Body)
            _Marks.Show(words)
        End Sub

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

    ' Re-checks the watched text half a second after the typing stops, keeps the words not in the
    ' dictionary and has them marked. It works in the background: if the dictionary cannot be read
    ' it stops checking (with a trace warning) rather than interrupt the editing.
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
                Dim marks As New List(Of Point)
                For Each word As Point In Dictionaries.FindWords(text, IgnoreXML)
                    Dim s As String = text.Substring(word.X, word.Y)
                    If Not Dictionaries.IsMisspelt(s) Then Continue For
                    marks.Add(word)
                    If Not MisspeltWords.Contains(s) Then MisspeltWords.Add(s)
                Next
                _TextComponent.MarkWords(marks)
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

    ' Red wavy lines under words of a TX text part, drawn on the screen each time its text box has
    ' painted itself (Mono's RichTextBox raises no Paint event), so they are never in the text. A
    ' mark is drawn while its word is still where it was found.
    Friend Class WordMarks
        Inherits NativeWindow

        Private ReadOnly _Part As TXTextControl.TextPart
        Private ReadOnly _Words As New List(Of KeyValuePair(Of Integer, String))
        Private ReadOnly _Heights As New List(Of Integer)

        Public Sub New(ByVal part As TXTextControl.TextPart)
            _Part = part
            AddHandler part.Box.HandleCreated, Sub() AssignHandle(part.Box.Handle)
            AddHandler part.Box.HandleDestroyed, Sub() ReleaseHandle()
            If part.Box.IsHandleCreated Then AssignHandle(part.Box.Handle)
        End Sub

        ' The words at (start, length) pairs of the part's text, with the height of their fonts.
        Public Sub Show(ByVal words As List(Of Point))
            Dim text As String = _Part.Box.Text
            Dim runs As SortedList(Of Integer, Font) = If(words.Count > 0, _Part.FontRuns, Nothing)
            _Words.Clear()
            _Heights.Clear()
            For Each w As Point In words
                _Words.Add(New KeyValuePair(Of Integer, String)(w.X, text.Substring(w.X, w.Y)))
                Dim font As Font = _Part.Box.Font
                For Each run As KeyValuePair(Of Integer, Font) In runs
                    If run.Key <= w.X Then font = run.Value
                Next
                _Heights.Add(font.Height)
            Next
            _Part.Box.Invalidate()
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            Const WM_PAINT As Integer = &HF
            If m.Msg = WM_PAINT AndAlso _Words.Count > 0 Then Draw()
        End Sub

        Private Sub Draw()
            Dim box As RichTextBox = _Part.Box
            Dim text As String = box.Text
            Using g As Graphics = box.CreateGraphics
                For k As Integer = 0 To _Words.Count - 1
                    Dim start As Integer = _Words(k).Key, word As String = _Words(k).Value
                    If start + word.Length > text.Length OrElse String.CompareOrdinal(text, start, word, 0, word.Length) <> 0 Then Continue For
                    Dim a As Point = box.GetPositionFromCharIndex(start)
                    Dim b As Point = box.GetPositionFromCharIndex(start + word.Length)
                    If b.Y <> a.Y Then b.X = box.GetPositionFromCharIndex(start + word.Length - 1).X + 4
                    ' under the word's font; above the next line
                    Dim y As Integer = a.Y + _Heights(k) - 2
                    Dim nextLine As Integer = box.GetFirstCharIndexFromLine(box.GetLineFromCharIndex(start) + 1)
                    If nextLine > start Then y = Math.Min(y, box.GetPositionFromCharIndex(nextLine).Y - 3)
                    Dim points As New List(Of Point)
                    For x As Integer = a.X To Math.Max(a.X + 4, b.X) Step 2
                        points.Add(New Point(x, y + If((x - a.X) Mod 4 = 0, 0, 2)))
                    Next
                    g.DrawLines(Pens.Red, points.ToArray)
                Next
            End Using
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
