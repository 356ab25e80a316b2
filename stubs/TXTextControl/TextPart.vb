' Stand-in for TX Text Control .NET: one editable text part (the main text or a header/footer) on a
' RichTextBox, with the ranges (text fields, page number fields, tables, images, text frames) that
' follow the text as it is edited.
Namespace TXTextControl

    ' A range of characters in a part: Start is 0-based. Item is the field, table, image or frame.
    Friend Class TrackedRange
        Public Start As Integer
        Public Length As Integer
        Public Item As Object
        Public Part As TextPart

        Public Sub New(ByVal item As Object)
            Me.Item = item
        End Sub
    End Class

    Friend Class TextPart
        Public ReadOnly Owner As TextControl
        Public ReadOnly Box As RichTextBox
        Public ReadOnly Ranges As New List(Of TrackedRange)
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
            _LastSelStart = Box.SelectionStart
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
            _LastText = newText
            _LastSelStart = Box.SelectionStart
            Adjust(p, oldText.Length - p - s, newText.Length - p - s, Nothing)
            Owner.PartChanged(Me)
        End Sub

        ' Moves, grows, shrinks or drops ranges after an edit at editStart that removed and inserted
        ' the given numbers of characters. A range that the edit cuts into from outside is dropped.
        Public Sub Adjust(ByVal editStart As Integer, ByVal removed As Integer, ByVal inserted As Integer, ByVal keep As TrackedRange)
            Dim delta As Integer = inserted - removed
            For Each r As TrackedRange In Ranges.ToArray
                Dim rEnd As Integer = r.Start + r.Length
                If r Is keep Then
                    r.Length += delta
                ElseIf editStart >= rEnd Then
                    ' edit after the range
                ElseIf editStart + removed <= r.Start AndAlso Not (TypeOf r.Item Is Table AndAlso removed = 0 AndAlso editStart = r.Start) Then
                    ' text typed at the start of a table goes into its first cell
                    r.Start += delta
                ElseIf editStart >= r.Start AndAlso editStart + removed <= rEnd Then
                    r.Length += delta
                    If r.Length <= 0 Then Detach(r)
                Else
                    Detach(r)
                End If
            Next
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

        ' Inserts RTF at a position by program and returns the number of characters it added.
        Public Function InsertRtf(ByVal start As Integer, ByVal length As Integer, ByVal rtf As String) As Integer
            start = Math.Max(0, Math.Min(start, Box.TextLength))
            length = Math.Max(0, Math.Min(length, Box.TextLength - start))
            Dim before As Integer = Box.TextLength
            _Suppress += 1
            Try
                Box.Select(start, length)
                Box.SelectedRtf = rtf
            Finally
                _Suppress -= 1
            End Try
            Dim inserted As Integer = Box.TextLength - (before - length)
            Adjust(start, length, inserted, Nothing)
            _LastText = Box.Text
            _LastSelStart = Box.SelectionStart
            Owner.PartChanged(Me)
            Return inserted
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
                If rtf IsNot Nothing AndAlso rtf.Length > 0 Then
                    Box.Rtf = rtf
                    ' the RTF reader ends the text with a paragraph mark the saved text did not have
                    If plain IsNot Nothing AndAlso Box.TextLength = plain.Length + 1 AndAlso Box.Text.EndsWith(ControlChars.Lf) Then
                        Box.Select(plain.Length, 1)
                        Box.SelectedText = String.Empty
                    End If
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
    End Module

End Namespace
