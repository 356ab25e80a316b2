' Stand-in for TX Text Control .NET: one editable text part (the main text or a header/footer) on a
' RichTextBox, with the ranges (text fields, page number fields, tables, images, text frames,
' highlights) that follow the text as it is edited, and the paragraph indents and tab stops.
Namespace TXTextControl

    ' A range of characters in a part: Start is 0-based. Item is the field, table, image, frame or highlight.
    Friend Class TrackedRange
        Public Start As Integer
        Public Length As Integer
        Public Item As Object
        Public Part As TextPart

        Public Sub New(ByVal item As Object)
            Me.Item = item
        End Sub
    End Class

    ' The indents and tab stops of a paragraph in pixels (1/96 inch), which Mono's RichTextBox ignores.
    Friend Class ParagraphFormat
        Public LeftIndent As Integer
        Public RightIndent As Integer
        Public HangingIndent As Integer
        Public Tabs As Integer() = New Integer() {}

        Public Function Clone() As ParagraphFormat
            Return DirectCast(MemberwiseClone(), ParagraphFormat)
        End Function
    End Class

    ' A highlighted run of text. Mono's RichTextBox shows a back colour but neither reads it back
    ' nor saves it, so the part keeps it.
    Friend Class Highlight
        Public ReadOnly Range As TrackedRange
        Public ReadOnly Color As Color

        Public Sub New(ByVal color As Color)
            Range = New TrackedRange(Me)
            Me.Color = color
        End Sub
    End Class

    Friend Class TextPart
        Public ReadOnly Owner As TextControl
        Public ReadOnly Box As RichTextBox
        Public ReadOnly Ranges As New List(Of TrackedRange)
        ' The format of each paragraph by its number (Nothing: no indents or tabs).
        Public ReadOnly Paragraphs As New List(Of ParagraphFormat)
        Public HeaderFooter As HeaderFooter
        Public UnderlineStyle As FontUnderlineStyle = FontUnderlineStyle.Single
        Private _LastText As String = String.Empty
        Private _LastSelStart As Integer
        Private _Suppress As Integer

        Public Sub New(ByVal owner As TextControl, ByVal headerFooter As HeaderFooter)
            Me.Owner = owner
            Me.HeaderFooter = headerFooter
            Box = New RichTextBox
            Box.AcceptsTab = True
            Box.HideSelection = False
            Box.BorderStyle = BorderStyle.None
            Box.DetectUrls = False
            Box.Font = owner.Font
            AddHandler Box.TextChanged, AddressOf Box_TextChanged
            AddHandler Box.SelectionChanged, AddressOf Box_SelectionChanged
        End Sub

        Public ReadOnly Property Text() As String
            Get
                Return _LastText
            End Get
        End Property

        Private Sub Box_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _Suppress > 0 Then Exit Sub
            ' Mono moves the caret before it reports a change of the text: the caret before the edit is kept for it
            If Box.TextLength = _LastText.Length Then _LastSelStart = Box.SelectionStart
            Owner.PartSelectionChanged(Me)
        End Sub

        ' A change made by the user (typing, cut, paste, undo): the edit is found by comparing the old
        ' and new text, with the common prefix held at the old caret so typing lands where it was made.
        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _Suppress > 0 Then Exit Sub
            Dim oldText As String = _LastText
            Dim newText As String = Box.Text
            Dim minLen As Integer = Math.Min(oldText.Length, newText.Length)
            Dim p As Integer = 0
            While p < minLen AndAlso oldText(p) = newText(p)
                p += 1
            End While
            p = Math.Min(p, Math.Max(0, _LastSelStart))
            Dim s As Integer = 0
            While s < minLen - p AndAlso oldText(oldText.Length - 1 - s) = newText(newText.Length - 1 - s)
                s += 1
            End While
            Adjust(p, oldText.Length - p - s, newText.Length - p - s, Nothing)
            _LastText = newText
            _LastSelStart = Box.SelectionStart
            Owner.PartChanged(Me)
        End Sub

        ' Moves, grows, shrinks or drops ranges after an edit at editStart that removed and inserted
        ' the given numbers of characters. A range that the edit cuts into from outside is dropped (a
        ' highlight keeps what is left of it); paragraph formats follow the paragraph marks.
        Public Sub Adjust(ByVal editStart As Integer, ByVal removed As Integer, ByVal inserted As Integer, ByVal keep As TrackedRange)
            AdjustParagraphs(editStart, removed, inserted)
            Dim delta As Integer = inserted - removed
            For Each r As TrackedRange In Ranges.ToArray
                Dim rEnd As Integer = r.Start + r.Length
                If r Is keep Then
                    r.Length += delta
                ElseIf editStart > rEnd OrElse (editStart = rEnd AndAlso Not (TypeOf r.Item Is Table AndAlso removed = 0)) Then
                    ' edit after the range (text typed at the end of a table goes into its last cell)
                ElseIf editStart + removed <= r.Start AndAlso Not ((TypeOf r.Item Is Table OrElse TypeOf r.Item Is TextFrame) AndAlso removed = 0 AndAlso editStart = r.Start) Then
                    ' text typed at the start of a table goes into its first cell, at that of a text frame into it
                    r.Start += delta
                ElseIf editStart >= r.Start AndAlso editStart + removed <= rEnd Then
                    r.Length += delta
                    If r.Length <= 0 Then Detach(r)
                ElseIf TypeOf r.Item Is Highlight AndAlso editStart > r.Start Then
                    ' a highlight keeps what the edit left of it
                    r.Length = editStart - r.Start
                ElseIf TypeOf r.Item Is Highlight AndAlso editStart + removed < rEnd Then
                    r.Length = rEnd - editStart - removed
                    r.Start = editStart + inserted
                Else
                    Detach(r)
                End If
            Next
        End Sub

        ' Paragraph marks the edit removed join their paragraphs to the one it starts in; those it
        ' inserted start paragraphs with that paragraph's format.
        Private Sub AdjustParagraphs(ByVal editStart As Integer, ByVal removed As Integer, ByVal inserted As Integer)
            If Paragraphs.Count = 0 Then Exit Sub
            Dim index As Integer = Breaks(_LastText, 0, editStart)
            If index >= Paragraphs.Count Then Exit Sub
            Dim format As ParagraphFormat = Paragraphs(index)
            For i As Integer = 1 To Breaks(_LastText, editStart, removed)
                If index + 1 < Paragraphs.Count Then Paragraphs.RemoveAt(index + 1)
            Next
            For i As Integer = 1 To Breaks(Box.Text, editStart, inserted)
                Paragraphs.Insert(index + 1, If(format Is Nothing, Nothing, format.Clone))
            Next
        End Sub

        Private Shared Function Breaks(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As Integer
            Dim n As Integer = 0
            For i As Integer = Math.Max(0, start) To Math.Min(text.Length, start + length) - 1
                If text(i) = ControlChars.Lf Then n += 1
            Next
            Return n
        End Function

        ' The format of the paragraph holding a position (a new one when it has none).
        Public Function FormatAt(ByVal position As Integer) As ParagraphFormat
            If Paragraphs.Count = 0 Then Return New ParagraphFormat
            Dim index As Integer = Breaks(_LastText, 0, position)
            If index < Paragraphs.Count AndAlso Paragraphs(index) IsNot Nothing Then Return Paragraphs(index)
            Return New ParagraphFormat
        End Function

        ' Changes the format of every paragraph the range touches.
        Public Sub SetFormat(ByVal start As Integer, ByVal length As Integer, ByVal change As Action(Of ParagraphFormat))
            Dim first As Integer = Breaks(_LastText, 0, start)
            Dim last As Integer = first + Breaks(_LastText, start, Math.Max(0, length - 1))
            For index As Integer = first To last
                While Paragraphs.Count <= index
                    Paragraphs.Add(Nothing)
                End While
                Dim format As ParagraphFormat = If(Paragraphs(index), New ParagraphFormat)
                change(format)
                Paragraphs(index) = format
            Next
        End Sub

        ' The paragraph formats for saving: "number:left,right,hanging,tab;tab" for each paragraph
        ' that has indents or tabs, separated by spaces.
        Public Property ParagraphFormats() As String
            Get
                Dim result As New List(Of String)
                For index As Integer = 0 To Paragraphs.Count - 1
                    Dim f As ParagraphFormat = Paragraphs(index)
                    If f Is Nothing OrElse (f.LeftIndent = 0 AndAlso f.RightIndent = 0 AndAlso f.HangingIndent = 0 AndAlso f.Tabs.Length = 0) Then Continue For
                    result.Add(index & ":" & f.LeftIndent & "," & f.RightIndent & "," & f.HangingIndent & "," & String.Join(";", f.Tabs))
                Next
                Return String.Join(" ", result)
            End Get
            Set(ByVal value As String)
                Paragraphs.Clear()
                For Each item As String In value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim pair() As String = item.Split(":"c)
                    Dim v() As String = pair(1).Split(","c)
                    Dim f As New ParagraphFormat With {.LeftIndent = CInt(v(0)), .RightIndent = CInt(v(1)), .HangingIndent = CInt(v(2))}
                    f.Tabs = v(3).Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) CInt(t)).ToArray
                    While Paragraphs.Count <= CInt(pair(0))
                        Paragraphs.Add(Nothing)
                    End While
                    Paragraphs(CInt(pair(0))) = f
                Next
            End Set
        End Property

        ' Highlights a range in a colour: the highlights it overlaps keep only their parts outside it,
        ' and the box's own back colour highlights nothing.
        Public Sub SetHighlight(ByVal start As Integer, ByVal length As Integer, ByVal color As Color)
            Dim [end] As Integer = start + length
            For Each r As TrackedRange In Ranges.ToArray
                Dim rEnd As Integer = r.Start + r.Length
                If Not TypeOf r.Item Is Highlight OrElse r.Start >= [end] OrElse rEnd <= start Then Continue For
                If r.Start < start AndAlso rEnd > [end] Then AddHighlight([end], rEnd - [end], DirectCast(r.Item, Highlight).Color)
                If r.Start < start Then
                    r.Length = start - r.Start
                ElseIf rEnd > [end] Then
                    r.Start = [end]
                    r.Length = rEnd - [end]
                Else
                    Detach(r)
                End If
            Next
            If length > 0 AndAlso color.ToArgb <> Box.BackColor.ToArgb Then AddHighlight(start, length, color)
        End Sub

        Public Sub AddHighlight(ByVal start As Integer, ByVal length As Integer, ByVal color As Color)
            Dim h As New Highlight(color)
            h.Range.Start = start
            h.Range.Length = length
            Attach(h.Range)
        End Sub

        Public Sub Attach(ByVal r As TrackedRange)
            r.Part = Me
            Ranges.Add(r)
        End Sub

        Public Sub Detach(ByVal r As TrackedRange)
            Ranges.Remove(r)
            r.Part = Nothing
        End Sub

        Public Function Items(Of T As Class)() As List(Of T)
            Dim list As New List(Of TrackedRange)
            For Each r As TrackedRange In Ranges
                If TypeOf r.Item Is T Then list.Add(r)
            Next
            list.Sort(Function(a, b) a.Start.CompareTo(b.Start))
            Dim result As New List(Of T)
            For Each r As TrackedRange In list
                result.Add(DirectCast(r.Item, T))
            Next
            Return result
        End Function

        ' The range of type T that holds the caret (or the selection start), if any.
        Public Function ItemAt(Of T As Class)(ByVal position As Integer, Optional ByVal length As Integer = 0) As T
            For Each r As TrackedRange In Ranges
                If TypeOf r.Item Is T Then
                    If (position >= r.Start AndAlso position < r.Start + r.Length) OrElse _
                            (length > 0 AndAlso position <= r.Start AndAlso position + length >= r.Start + r.Length) Then
                        Return DirectCast(r.Item, T)
                    End If
                End If
            Next
            Return Nothing
        End Function

        ' Replaces characters of the part by program; the range given as keep grows or shrinks with it.
        Public Function ReplaceRange(ByVal start As Integer, ByVal length As Integer, ByVal text As String, Optional ByVal keep As TrackedRange = Nothing) As Integer
            start = Math.Max(0, Math.Min(start, Box.TextLength))
            length = Math.Max(0, Math.Min(length, Box.TextLength - start))
            Dim before As Integer = Box.TextLength
            _Suppress += 1
            Try
                Box.Select(start, length)
                Box.SelectedText = If(text, String.Empty)
            Finally
                _Suppress -= 1
            End Try
            Dim inserted As Integer = Box.TextLength - (before - length)
            Adjust(start, length, inserted, keep)
            _LastText = Box.Text
            _LastSelStart = Box.SelectionStart
            Owner.PartChanged(Me)
            Return inserted
        End Function

        ' Inserts RTF at a position by program and returns the number of characters it added. Mono's
        ' RichTextBox puts the paragraphs after the first one behind the rest of the current line, so
        ' the rest first goes to a line of its own behind a marker character. The RTF then ends just
        ' before the marker, with a paragraph mark there when its last paragraph is closed; that mark
        ' and the marker are taken out, joining the last paragraph to the rest of the line.
        Public Function InsertRtf(ByVal start As Integer, ByVal length As Integer, ByVal rtf As String) As Integer
            start = Math.Max(0, Math.Min(start, Box.TextLength))
            length = Math.Max(0, Math.Min(length, Box.TextLength - start))
            Dim inserted As Integer
            _Suppress += 1
            Try
                Box.Select(start, length)
                Box.SelectedText = ControlChars.Lf & "|"
                Dim rest As Integer = Box.TextLength - start - 2
                Box.Select(start, 0)
                Box.SelectedRtf = rtf
                Dim marker As Integer = Box.TextLength - rest - 1
                inserted = marker - start
                If inserted > 0 AndAlso Box.Text(marker - 1) = ControlChars.Lf Then inserted -= 1
                Box.Select(start + inserted, marker + 1 - start - inserted)
                Box.SelectedText = String.Empty
            Finally
                _Suppress -= 1
            End Try
            ScaleFonts(start, inserted, Box.ZoomFactor)
            Adjust(start, length, inserted, Nothing)
            _LastText = Box.Text
            _LastSelStart = Box.SelectionStart
            Owner.PartChanged(Me)
            Return inserted
        End Function

        ' Shows the text at a zoom (1: real size). Mono's RichTextBox only stores its ZoomFactor, so
        ' the fonts in the box are scaled instead: the document's sizes are the box's over its zoom.
        Public Sub SetZoom(ByVal zoom As Single)
            Dim factor As Single = zoom / Box.ZoomFactor
            Box.ZoomFactor = zoom
            If Box.TextLength = 0 Then Box.Font = ScaledFont(Box.Font, factor)
            ScaleFonts(0, Box.TextLength, factor)
        End Sub

        ' Scales the fonts of a stretch of the text, run by run.
        Private Sub ScaleFonts(ByVal start As Integer, ByVal length As Integer, ByVal factor As Single)
            If factor = 1 OrElse length = 0 Then Exit Sub
            Dim runs As SortedList(Of Integer, Font) = FontRuns()
            Dim selStart As Integer = Box.SelectionStart, selLength As Integer = Box.SelectionLength
            _Suppress += 1
            Try
                For k As Integer = 0 To runs.Count - 1
                    Dim a As Integer = Math.Max(start, runs.Keys(k))
                    Dim b As Integer = Math.Min(start + length, If(k + 1 < runs.Count, runs.Keys(k + 1), Box.TextLength))
                    If b <= a Then Continue For
                    Box.Select(a, b - a)
                    Box.SelectionFont = ScaledFont(runs.Values(k), factor)
                Next
                Box.Select(selStart, selLength)
            Finally
                _Suppress -= 1
            End Try
        End Sub

        ' The runs of text of one format in the box (where its RTF has control words) by their start,
        ' each with its font. Mono's RichTextBox tells the font inside a run, at its edges at times
        ' that of the run next to it: a run of one character takes the one of the size its RTF has.
        Public Function FontRuns() As SortedList(Of Integer, Font)
            Dim starts As New List(Of Integer), sizes As New List(Of Integer)
            Dim size As Integer
            DocumentFile.WalkRtf(Box.Rtf, Box.Text, Function(word, p)
                                                        If word.StartsWith("\fs") Then size = CInt(word.Substring(3).Trim)
                                                        If starts.Count > 0 AndAlso starts(starts.Count - 1) = p Then
                                                            sizes(sizes.Count - 1) = size
                                                        ElseIf Not DocumentFile.IsCharacter(word) Then
                                                            starts.Add(p)
                                                            sizes.Add(size)
                                                        End If
                                                        Return word
                                                    End Function)
            Dim runs As New SortedList(Of Integer, Font)
            Dim selStart As Integer = Box.SelectionStart, selLength As Integer = Box.SelectionLength
            _Suppress += 1
            Try
                For k As Integer = 0 To starts.Count - 1
                    Dim a As Integer = starts(k), b As Integer = If(k + 1 < starts.Count, starts(k + 1), Box.TextLength)
                    If b <= a Then Continue For
                    Box.Select(a + 1, 0)
                    If b - a = 1 Then
                        For Each at As Integer In New Integer() {a, a + 1}
                            Box.Select(at, a + 1 - at)
                            If Math.Floor(SelectionFontOf(Box).SizeInPoints * 2 + 0.01) = sizes(k) Then Exit For
                        Next
                    End If
                    runs(a) = SelectionFontOf(Box)
                Next
                Box.Select(selStart, selLength)
            Finally
                _Suppress -= 1
            End Try
            Return runs
        End Function

        ' The paragraph alignments, which the RTF of Mono's RichTextBox leaves out: "start:alignment"
        ' for each paragraph not aligned left, separated by spaces.
        Public Property Alignments() As String
            Get
                Dim result As New List(Of String)
                Dim selStart As Integer = Box.SelectionStart, selLength As Integer = Box.SelectionLength
                _Suppress += 1
                Try
                    Dim p As Integer = 0
                    Do
                        Box.Select(p, 0)
                        If Box.SelectionAlignment <> HorizontalAlignment.Left Then result.Add(p & ":" & CInt(Box.SelectionAlignment))
                        p = _LastText.IndexOf(ControlChars.Lf, p) + 1
                    Loop While p > 0
                    Box.Select(selStart, selLength)
                Finally
                    _Suppress -= 1
                End Try
                Return String.Join(" ", result)
            End Get
            Set(ByVal value As String)
                _Suppress += 1
                Try
                    For Each item As String In value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim pair() As String = item.Split(":"c)
                        Box.Select(Math.Min(CInt(pair(0)), Box.TextLength), 0)
                        Box.SelectionAlignment = CType(CInt(pair(1)), HorizontalAlignment)
                    Next
                    Box.Select(0, 0)
                Finally
                    _Suppress -= 1
                End Try
            End Set
        End Property

        ' Replaces the whole content with RTF (or plain text) and drops all ranges.
        Public Sub SetContent(ByVal rtf As String, ByVal plain As String)
            _Suppress += 1
            Try
                For Each r As TrackedRange In Ranges.ToArray
                    Detach(r)
                Next
                Paragraphs.Clear()
                If rtf IsNot Nothing AndAlso rtf.Length > 0 Then
                    Box.Rtf = rtf
                    ' the RTF reader ends the text with a paragraph mark the saved text did not have
                    If plain IsNot Nothing AndAlso Box.TextLength = plain.Length + 1 AndAlso Box.Text.EndsWith(ControlChars.Lf) Then
                        Box.Select(plain.Length, 1)
                        Box.SelectedText = String.Empty
                    End If
                    ScaleFonts(0, Box.TextLength, Box.ZoomFactor)
                Else
                    Box.Clear()
                    If plain IsNot Nothing Then Box.Text = plain
                End If
            Finally
                _Suppress -= 1
            End Try
            _LastText = Box.Text
            _LastSelStart = 0
        End Sub

        Public Sub SelectRange(ByVal start As Integer, ByVal length As Integer)
            start = Math.Max(0, Math.Min(start, Box.TextLength))
            length = Math.Max(0, Math.Min(length, Box.TextLength - start))
            Box.Select(start, length)
            _LastSelStart = start
            Owner.PartSelectionChanged(Me)
        End Sub
    End Class

End Namespace

Namespace TXTextControl

    Friend Module BoxHelper
        ' The font at the selection; Mono's RichTextBox can fail to tell it while the text is changing.
        Public Function SelectionFontOf(ByVal box As RichTextBox) As Font
            Try
                Dim f As Font = box.SelectionFont
                If f IsNot Nothing Then Return f
            Catch
            End Try
            Return box.Font
        End Function

        ' A font at a scale (the body box holds the document's fonts at the zoom, see TextPart.SetZoom).
        Public Function ScaledFont(ByVal f As Font, ByVal factor As Single) As Font
            If factor = 1 Then Return f
            Return New Font(f.FontFamily, f.Size * factor, f.Style, f.Unit)
        End Function
    End Module

End Namespace
