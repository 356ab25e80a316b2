' Stand-in for TX Text Control .NET: text fields and page number fields. A field is a range of
' text in a part that follows the edits around it; its Text replaces that range.
Namespace TXTextControl

    Public Class TextField
        Friend ReadOnly Range As TrackedRange
        Private _Text As String = String.Empty

        Public Property Name As String = String.Empty
        Public Property ID As Integer
        Public Property Deleteable As Boolean = True
        Public Property Editable As Boolean = True
        Public Property DoubledInputPosition As Boolean
        Public Property ShowActivated As Boolean

        Public Sub New()
            Range = New TrackedRange(Me)
        End Sub

        ' 1-based position of the first character, as the editor reads it (it selects Start - 1).
        Public ReadOnly Property Start() As Integer
            Get
                If Range.Part Is Nothing Then Return 0
                Return Range.Start + 1
            End Get
        End Property

        Public ReadOnly Property Length() As Integer
            Get
                If Range.Part Is Nothing Then Return _Text.Length
                Return Range.Length
            End Get
        End Property

        Public Property Text() As String
            Get
                If Range.Part Is Nothing Then Return _Text
                Return Range.Part.Text.Substring(Range.Start, Math.Min(Range.Length, Range.Part.Text.Length - Range.Start))
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                _Text = value
                Dim part As TextPart = Range.Part
                If part Is Nothing Then Exit Property
                If Text = value Then Exit Property
                If value.Length = 0 Then
                    ' an empty field keeps its place as a zero-length range
                    Dim start As Integer = Range.Start
                    part.Detach(Range)
                    part.ReplaceRange(start, Range.Length, String.Empty)
                    Range.Start = start
                    Range.Length = 0
                    part.Attach(Range)
                Else
                    Dim selStart As Integer = part.Box.SelectionStart
                    Dim selLen As Integer = part.Box.SelectionLength
                    Dim oldLength As Integer = Range.Length
                    part.ReplaceRange(Range.Start, Range.Length, value, Range)
                    If selStart >= Range.Start + oldLength Then selStart += Range.Length - oldLength
                    part.SelectRange(selStart, selLen)
                End If
            End Set
        End Property

        ' Puts the field into a part at a position.
        Friend Sub Insert(ByVal part As TextPart, ByVal position As Integer)
            Range.Start = Math.Max(0, Math.Min(position, part.Box.TextLength))
            Range.Length = 0
            Dim n As Integer = part.ReplaceRange(Range.Start, 0, _Text)
            Range.Length = n
            part.Attach(Range)
        End Sub
    End Class

    ' The text fields of one part; enumerates them in text order.
    Public Class TextFieldCollection
        Implements IEnumerable

        Private ReadOnly _Part As TextPart

        Friend Sub New(ByVal part As TextPart)
            _Part = part
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Part.Items(Of TextField)().Count
            End Get
        End Property

        ' Inserts the field's text at the input position; the caret ends after it. A position inside
        ' another field moves to that field's nearer end, so both stay whole.
        Public Function Add(ByVal textField As TextField) As Boolean
            If textField Is Nothing OrElse textField.Range.Part IsNot Nothing Then Return False
            Dim position As Integer = _Part.Box.SelectionStart
            _Part.Owner.Batch(Sub()
                                  If _Part.Box.SelectionLength > 0 Then _Part.ReplaceRange(position, _Part.Box.SelectionLength, String.Empty)
                                  Dim outer As TextField = _Part.ItemAt(Of TextField)(position)
                                  If outer IsNot Nothing AndAlso position > outer.Range.Start Then
                                      Dim [end] As Integer = outer.Range.Start + outer.Range.Length
                                      position = If(position - outer.Range.Start < [end] - position, outer.Range.Start, [end])
                                  End If
                                  textField.Insert(_Part, position)
                                  _Part.SelectRange(position + textField.Range.Length, 0)
                              End Sub)
            Return True
        End Function

        ' Removes the field and its text. The selection keeps the rest of its text.
        Public Function Remove(ByVal textField As TextField) As Boolean
            If textField Is Nothing OrElse textField.Range.Part IsNot _Part Then Return False
            Dim start As Integer = textField.Range.Start
            Dim length As Integer = textField.Range.Length
            Dim text As String = textField.Text
            Dim shift As Func(Of Integer, Integer) = Function(p) If(p <= start, p, Math.Max(start, p - length))
            Dim selStart As Integer = shift(_Part.Box.SelectionStart)
            Dim selEnd As Integer = shift(_Part.Box.SelectionStart + _Part.Box.SelectionLength)
            _Part.Detach(textField.Range)
            If length > 0 Then _Part.Owner.Batch(Sub()
                                                     _Part.ReplaceRange(start, length, String.Empty)
                                                     _Part.SelectRange(selStart, selEnd - selStart)
                                                 End Sub)
            textField.Text = text
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Part.Items(Of TextField)().GetEnumerator
        End Function
    End Class

    ' A page number in a header or footer: it shows the number of the page it is printed on.
    Public Class PageNumberField
        Friend ReadOnly Range As TrackedRange

        Public Property StartNumber As Integer = 1
        Public Property NumberFormat As NumberFormat = NumberFormat.ArabicNumbers

        Public Sub New()
            Range = New TrackedRange(Me)
        End Sub

        Public Sub New(ByVal startNumber As Integer, ByVal numberFormat As NumberFormat)
            Me.New()
            Me.StartNumber = startNumber
            Me.NumberFormat = numberFormat
        End Sub

        Friend Function Format(ByVal page As Integer) As String
            Dim n As Integer = page + StartNumber - 1
            If NumberFormat = NumberFormat.ArabicNumbers Then Return n.ToString
            Dim s As String = Lists.FormatNumber(n, NumberFormat)
            Return s.Substring(0, s.Length - 1)
        End Function
    End Class

    Public Class PageNumberFieldCollection
        Private ReadOnly _Part As TextPart

        Friend Sub New(ByVal part As TextPart)
            _Part = part
        End Sub

        Public Function Add(ByVal pageNumberField As PageNumberField) As Boolean
            If pageNumberField Is Nothing OrElse pageNumberField.Range.Part IsNot Nothing Then Return False
            Dim r As TrackedRange = pageNumberField.Range
            Dim position As Integer = _Part.Box.SelectionStart
            Dim text As String = pageNumberField.Format(_Part.Owner.InputPosition.Page)
            _Part.Owner.Batch(Sub()
                                  r.Length = _Part.ReplaceRange(position, _Part.Box.SelectionLength, text)
                                  r.Start = position
                                  _Part.Attach(r)
                                  _Part.SelectRange(position + r.Length, 0)
                              End Sub)
            Return True
        End Function
    End Class

End Namespace
