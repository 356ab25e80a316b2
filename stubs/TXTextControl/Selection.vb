' Stand-in for TX Text Control .NET: the selection of a text part and its list format.
' A Selection made with New(start, length) is only a pair of numbers until it is assigned to
' TextControl.Selection; one got from a control or a header/footer reads and writes that part.
Namespace TXTextControl

    Public Class Selection
        Private _Start As Integer
        Private _Length As Integer
        Friend Part As TextPart

        Public Sub New(ByVal start As Integer, ByVal length As Integer)
            _Start = start
            _Length = length
        End Sub

        Friend Sub New(ByVal part As TextPart)
            Me.Part = part
        End Sub

        Public Property Start() As Integer
            Get
                If Part Is Nothing Then Return _Start
                Return Part.Box.SelectionStart
            End Get
            Set(ByVal value As Integer)
                If Part Is Nothing Then
                    _Start = value
                Else
                    Part.SelectRange(value, 0)
                End If
            End Set
        End Property

        Public Property Length() As Integer
            Get
                If Part Is Nothing Then Return _Length
                Return Part.Box.SelectionLength
            End Get
            Set(ByVal value As Integer)
                If Part Is Nothing Then
                    _Length = value
                Else
                    Part.SelectRange(Part.Box.SelectionStart, value)
                End If
            End Set
        End Property

        Public Property Text() As String
            Get
                If Part Is Nothing Then Return String.Empty
                Return Part.Box.SelectedText
            End Get
            Set(ByVal value As String)
                If Part Is Nothing Then Exit Property
                Dim start As Integer = Part.Box.SelectionStart
                Part.Owner.Batch(Sub()
                                     Dim n As Integer = Part.ReplaceRange(start, Part.Box.SelectionLength, value)
                                     Part.SelectRange(start + n, 0)
                                 End Sub)
            End Set
        End Property

        Private Function FontStyleOf() As FontStyle
            If Part Is Nothing Then Return FontStyle.Regular
            Return SelectionFontOf(Part.Box).Style
        End Function

        Private Sub SetStyle(ByVal style As FontStyle, ByVal onOff As Boolean)
            If Part Is Nothing Then Exit Sub
            Dim f As Font = SelectionFontOf(Part.Box)
            Dim newStyle As FontStyle = If(onOff, f.Style Or style, f.Style And Not style)
            Part.Box.SelectionFont = New Font(f, newStyle)
            Part.Owner.PartChanged(Part)
        End Sub

        Public Property Bold() As Boolean
            Get
                Return (FontStyleOf() And FontStyle.Bold) <> 0
            End Get
            Set(ByVal value As Boolean)
                SetStyle(FontStyle.Bold, value)
            End Set
        End Property

        Public Property Italic() As Boolean
            Get
                Return (FontStyleOf() And FontStyle.Italic) <> 0
            End Get
            Set(ByVal value As Boolean)
                SetStyle(FontStyle.Italic, value)
            End Set
        End Property

        ' A RichTextBox has one kind of underline: every underline style but None shows as it, and
        ' the style last set on the part is what is read back while the text is underlined.
        Public Property Underline() As FontUnderlineStyle
            Get
                If (FontStyleOf() And FontStyle.Underline) = 0 Then Return FontUnderlineStyle.None
                Return Part.UnderlineStyle
            End Get
            Set(ByVal value As FontUnderlineStyle)
                If Part Is Nothing Then Exit Property
                Part.UnderlineStyle = If(value = FontUnderlineStyle.None, FontUnderlineStyle.Single, value)
                SetStyle(FontStyle.Underline, value <> FontUnderlineStyle.None)
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                If Part Is Nothing Then Return Color.Black
                Return Part.Box.SelectionColor
            End Get
            Set(ByVal value As Color)
                If Part Is Nothing Then Exit Property
                Part.Box.SelectionColor = value
                Part.Owner.PartChanged(Part)
            End Set
        End Property

        Public Property TextBackColor() As Color
            Get
                If Part Is Nothing Then Return Color.White
                Dim h As Highlight = Part.ItemAt(Of Highlight)(Part.Box.SelectionStart)
                Return If(h Is Nothing, Part.Box.BackColor, h.Color)
            End Get
            Set(ByVal value As Color)
                If Part Is Nothing Then Exit Property
                Part.Box.SelectionBackColor = value
                Part.SetHighlight(Part.Box.SelectionStart, Part.Box.SelectionLength, value)
                Part.Owner.PartChanged(Part)
            End Set
        End Property

        Public ReadOnly Property ListFormat() As ListFormat
            Get
                Return New ListFormat(Part)
            End Get
        End Property

        ' Insert File: asks for a document and inserts it at the selection.
        Public Function Load() As DialogResult
            If Part Is Nothing Then Return DialogResult.Cancel
            Using dlg As New OpenFileDialog
                dlg.Filter = "Documents (*.doc;*.ptt;*.pts;*.rtf;*.txt)|*.doc;*.ptt;*.pts;*.rtf;*.txt|All files (*.*)|*.*"
                dlg.CheckFileExists = True
                If dlg.ShowDialog(Part.Owner.TopLevelControl) <> DialogResult.OK Then Return DialogResult.Cancel
                Dim ext As String = IO.Path.GetExtension(dlg.FileName).ToLowerInvariant
                Dim type As StreamType
                Select Case ext
                    Case ".txt" : type = StreamType.PlainText
                    Case ".rtf" : type = StreamType.RichTextFormat
                    Case Else : type = StreamType.InternalUnicodeFormat
                End Select
                Try
                    Load(dlg.FileName, type)
                Catch ex As Exception
                    MessageBox.Show("The file could not be inserted: " & ex.Message, "Insert File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return DialogResult.Cancel
                End Try
                Return DialogResult.OK
            End Using
        End Function

        ' Inserts a document file at the selection, with its text fields.
        Public Sub Load(ByVal path As String, ByVal streamType As StreamType)
            If Part Is Nothing Then Exit Sub
            DocumentFile.InsertFile(Part, IO.File.ReadAllBytes(path), streamType)
        End Sub
    End Class

    ' The list format of the paragraphs in a selection. Lists are kept in the text as a marker at the
    ' start of each paragraph: one tab per level below the first, then "1." / "A." / "a." / "I)" /
    ' "i)" for numbers and a bullet for bullets, then a tab.
    Public Class ListFormat
        Private ReadOnly _Part As TextPart

        Friend Sub New(ByVal part As TextPart)
            _Part = part
        End Sub

        Private Function Current() As ListMarker
            If _Part Is Nothing Then Return New ListMarker
            Return Lists.MarkerAt(_Part, _Part.Box.SelectionStart)
        End Function

        Private Sub Apply(ByVal change As Action(Of ListMarker))
            If _Part Is Nothing Then Exit Sub
            _Part.Owner.Batch(Sub() Lists.Apply(_Part, change))
        End Sub

        Public Property Type() As ListType
            Get
                Return Current().Type
            End Get
            Set(ByVal value As ListType)
                Apply(Sub(m)
                          m.Type = value
                          If value = ListType.Numbered AndAlso m.Format = 0 Then m.Format = NumberFormat.ArabicNumbers
                      End Sub)
            End Set
        End Property

        Public Property NumberFormat() As NumberFormat
            Get
                Dim m As ListMarker = Current()
                Return If(m.Format = 0, NumberFormat.ArabicNumbers, m.Format)
            End Get
            Set(ByVal value As NumberFormat)
                Apply(Sub(m) m.Format = value)
            End Set
        End Property

        Public Property Level() As Integer
            Get
                Dim m As ListMarker = Current()
                Return If(m.Type = ListType.None, 1, m.Level)
            End Get
            Set(ByVal value As Integer)
                Apply(Sub(m) m.Level = Math.Max(1, Math.Min(10, value)))
            End Set
        End Property

        ' Indents in twips (1/1440 inch); the part keeps them in pixels.
        Public Property LeftIndent() As Integer
            Get
                If _Part Is Nothing Then Return 0
                Return _Part.FormatAt(_Part.Box.SelectionStart).LeftIndent * 15
            End Get
            Set(ByVal value As Integer)
                If _Part Is Nothing Then Exit Property
                _Part.Box.SelectionIndent = Math.Max(0, value \ 15)
                _Part.SetFormat(_Part.Box.SelectionStart, _Part.Box.SelectionLength, Sub(pf) pf.LeftIndent = Math.Max(0, value \ 15))
            End Set
        End Property

        Public Property HangingIndent() As Integer
            Get
                If _Part Is Nothing Then Return 0
                Return _Part.FormatAt(_Part.Box.SelectionStart).HangingIndent * 15
            End Get
            Set(ByVal value As Integer)
                If _Part Is Nothing Then Exit Property
                _Part.Box.SelectionHangingIndent = value \ 15
                _Part.SetFormat(_Part.Box.SelectionStart, _Part.Box.SelectionLength, Sub(pf) pf.HangingIndent = value \ 15)
            End Set
        End Property
    End Class

End Namespace
