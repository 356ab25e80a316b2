' Stand-in for TX Text Control .NET: tables. A table is a block of paragraphs in a part, one per row,
' with the cells of a row parted by tabs; the paragraphs get tab stops at the column widths.
Namespace TXTextControl

    Public Class Table
        Friend ReadOnly Range As TrackedRange
        Friend ReadOnly ColumnWidths As New List(Of Integer)
        Private ReadOnly _Rows As TableRowCollection
        Private ReadOnly _Columns As TableColumnCollection
        Private ReadOnly _Cells As TableCellCollection

        Friend Sub New()
            Range = New TrackedRange(Me)
            _Rows = New TableRowCollection(Me)
            _Columns = New TableColumnCollection(Me)
            _Cells = New TableCellCollection(Me)
        End Sub

        Public ReadOnly Property Rows() As TableRowCollection
            Get
                Return _Rows
            End Get
        End Property

        Public ReadOnly Property Columns() As TableColumnCollection
            Get
                Return _Columns
            End Get
        End Property

        Public ReadOnly Property Cells() As TableCellCollection
            Get
                Return _Cells
            End Get
        End Property

        Public Sub [Select]()
            If Range.Part IsNot Nothing Then Range.Part.SelectRange(Range.Start, Range.Length)
        End Sub

        Friend ReadOnly Property Part() As TextPart
            Get
                Return Range.Part
            End Get
        End Property

        Friend Function Content() As String
            Return Part.Text.Substring(Range.Start, Range.Length)
        End Function

        ''' <summary>
        ''' Every line feed in the table's text starts a new row, so a cell in this stub can hold
        ''' only one paragraph, whereas a TX Text Control table cell can hold several.
        ''' </summary>
        Friend Function RowTexts() As String()
            Return Content().Split(ControlChars.Lf)
        End Function

        Friend ReadOnly Property RowCount() As Integer
            Get
                Return RowTexts().Length
            End Get
        End Property

        Friend ReadOnly Property ColumnCount() As Integer
            Get
                Return RowTexts()(0).Split(ControlChars.Tab).Length
            End Get
        End Property

        ' 0-based start of a row (1-based) in the part.
        Friend Function RowStart(ByVal row As Integer) As Integer
            Dim rows() As String = RowTexts()
            Dim p As Integer = Range.Start
            For i As Integer = 0 To row - 2
                p += rows(i).Length + 1
            Next
            Return p
        End Function

        ' 0-based start and length of a cell (1-based row and column).
        Friend Sub CellBounds(ByVal row As Integer, ByVal column As Integer, ByRef start As Integer, ByRef length As Integer)
            Dim cells() As String = RowTexts()(row - 1).Split(ControlChars.Tab)
            start = RowStart(row)
            For i As Integer = 0 To Math.Min(column, cells.Length) - 2
                start += cells(i).Length + 1
            Next
            length = cells(Math.Min(column, cells.Length) - 1).Length
        End Sub

        ' Row and column (1-based) that hold a position.
        Friend Sub CellAt(ByVal position As Integer, ByRef row As Integer, ByRef column As Integer)
            Dim before As String = Part.Text.Substring(Range.Start, Math.Max(0, Math.Min(position, Range.Start + Range.Length) - Range.Start))
            Dim lastBreak As Integer = before.LastIndexOf(ControlChars.Lf)
            row = before.Length - before.Replace(ControlChars.Lf, "").Length + 1
            Dim inRow As String = before.Substring(lastBreak + 1)
            column = inRow.Length - inRow.Replace(ControlChars.Tab, "").Length + 1
        End Sub

        Friend Function CurrentCell(ByRef row As Integer, ByRef column As Integer) As Boolean
            If Part Is Nothing Then Return False
            CellAt(Part.Box.SelectionStart, row, column)
            Return True
        End Function

        ' Replaces text inside the table; the table grows or shrinks with it.
        Friend Sub Edit(ByVal start As Integer, ByVal length As Integer, ByVal text As String)
            Part.ReplaceRange(start, length, text, Range)
        End Sub

        ' Sets the tab stops of the table's paragraphs at the column edges.
        Friend Sub ApplyTabs()
            If Part Is Nothing Then Exit Sub
            Dim box As RichTextBox = Part.Box
            Dim selStart As Integer = box.SelectionStart, selLength As Integer = box.SelectionLength
            Dim stops As New List(Of Integer)
            Dim x As Integer = 0
            For i As Integer = 0 To ColumnWidths.Count - 2
                x += ColumnWidths(i)
                stops.Add(Math.Max(1, x \ 15))
            Next
            Try
                box.Select(Range.Start, Range.Length)
                box.SelectionTabs = stops.ToArray
            Catch
                ' tab stops are only a display aid
            End Try
            box.Select(selStart, selLength)
        End Sub

        Friend Sub Remove()
            Dim part As TextPart = Me.Part
            If part Is Nothing Then Exit Sub
            Dim start As Integer = Range.Start, length As Integer = Range.Length
            If start + length < part.Text.Length AndAlso part.Text(start + length) = ControlChars.Lf Then length += 1
            part.Detach(Range)
            part.ReplaceRange(start, length, String.Empty)
        End Sub
    End Class

    Public Class TableCollection

        Private ReadOnly _Owner As TextControl

        Public Property GridLines As Boolean = True

        Friend Sub New(ByVal owner As TextControl)
            _Owner = owner
        End Sub

        Private ReadOnly Property Part() As TextPart
            Get
                Return _Owner.ActivePart
            End Get
        End Property

        Public ReadOnly Property CanAdd() As Boolean
            Get
                Return GetItem() Is Nothing
            End Get
        End Property

        ' The table at the input position, or Nothing.
        Public Function GetItem() As Table
            Dim p As Integer = Part.Box.SelectionStart
            For Each t As Table In Part.Items(Of Table)()
                If p >= t.Range.Start AndAlso p <= t.Range.Start + t.Range.Length Then Return t
            Next
            Return Nothing
        End Function

        ' Inserts an empty table at the input position, starting a new paragraph for it.
        Public Function Add(ByVal rows As Integer, ByVal columns As Integer) As Boolean
            If rows < 1 OrElse columns < 1 OrElse Not CanAdd Then Return False
            _Owner.Batch(Sub() Insert(rows, columns))
            Return True
        End Function

        Private Sub Insert(ByVal rows As Integer, ByVal columns As Integer)
            Dim part As TextPart = Me.Part
            Dim p As Integer = part.Box.SelectionStart
            If part.Box.SelectionLength > 0 Then part.ReplaceRange(p, part.Box.SelectionLength, String.Empty)
            Dim text As String = part.Text
            If p > 0 AndAlso text(p - 1) <> ControlChars.Lf Then
                part.ReplaceRange(p, 0, ControlChars.Lf)
                p += 1
                text = part.Text
            End If
            Dim row As String = New String(ControlChars.Tab, columns - 1)
            Dim body As String = String.Join(ControlChars.Lf, Enumerable.Repeat(row, rows))
            Dim after As String = If(p < text.Length AndAlso text(p) = ControlChars.Lf, String.Empty, ControlChars.Lf)
            Dim n As Integer = part.ReplaceRange(p, 0, body & after)
            Dim t As New Table
            t.Range.Start = p
            t.Range.Length = n - after.Length
            Dim width As Integer = CInt(Math.Min(1440.0, _Owner.TextWidth * 14.4 / columns))
            For i As Integer = 1 To columns
                t.ColumnWidths.Add(width)
            Next
            part.Attach(t.Range)
            t.ApplyTabs()
            part.SelectRange(p, 0)
        End Sub

        Public Function Remove() As Boolean
            Dim t As Table = GetItem()
            If t Is Nothing Then Return False
            _Owner.Batch(AddressOf t.Remove)
            Return True
        End Function
    End Class

    Public Class TableRow
        Private ReadOnly _Table As Table
        Private ReadOnly _Row As Integer

        Friend Sub New(ByVal table As Table, ByVal row As Integer)
            _Table = table
            _Row = row
        End Sub

        Public Sub [Select]()
            Dim start As Integer = _Table.RowStart(_Row)
            _Table.Part.SelectRange(start, _Table.RowTexts()(_Row - 1).Length)
        End Sub
    End Class

    Public Class TableRowCollection
        Private ReadOnly _Table As Table

        Friend Sub New(ByVal table As Table)
            _Table = table
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Table.RowCount
            End Get
        End Property

        Public ReadOnly Property CanAdd() As Boolean
            Get
                Return _Table.Part IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property CanRemove() As Boolean
            Get
                Return _Table.Part IsNot Nothing
            End Get
        End Property

        Public Function GetItem() As TableRow
            Dim row, column As Integer
            If Not _Table.CurrentCell(row, column) Then Return Nothing
            Return New TableRow(_Table, row)
        End Function

        ' Adds empty rows before or after the row at the input position.
        Public Function Add(ByVal position As TableAddPosition, ByVal count As Integer) As Boolean
            If _Table.Part Is Nothing Then Return False
            Dim ok As Boolean
            _Table.Part.Owner.Batch(Sub() ok = AddRows(position, count))
            Return ok
        End Function

        Private Function AddRows(ByVal position As TableAddPosition, ByVal count As Integer) As Boolean
            Dim row, column As Integer
            If count < 1 OrElse Not _Table.CurrentCell(row, column) Then Return False
            Dim blank As String = New String(ControlChars.Tab, _Table.ColumnCount - 1)
            Dim block As String = String.Join(ControlChars.Lf, Enumerable.Repeat(blank, count))
            If position = TableAddPosition.After Then
                Dim rowEnd As Integer = _Table.RowStart(row) + _Table.RowTexts()(row - 1).Length
                _Table.Edit(rowEnd, 0, ControlChars.Lf & block)
                _Table.Part.SelectRange(rowEnd + 1, 0)
            Else
                Dim rowStart As Integer = _Table.RowStart(row)
                _Table.Edit(rowStart, 0, block & ControlChars.Lf)
                _Table.Part.SelectRange(rowStart, 0)
            End If
            _Table.ApplyTabs()
            Return True
        End Function

        ' Removes the row at the input position; the last row removes the table.
        Public Function Remove() As Boolean
            If _Table.Part Is Nothing Then Return False
            Dim ok As Boolean
            _Table.Part.Owner.Batch(Sub() ok = RemoveRow())
            Return ok
        End Function

        Private Function RemoveRow() As Boolean
            Dim row, column As Integer
            If Not _Table.CurrentCell(row, column) Then Return False
            Dim rows() As String = _Table.RowTexts()
            If rows.Length = 1 Then
                _Table.Remove()
                Return True
            End If
            Dim start As Integer = _Table.RowStart(row)
            If row = rows.Length Then
                _Table.Edit(start - 1, rows(row - 1).Length + 1, String.Empty)
            Else
                _Table.Edit(start, rows(row - 1).Length + 1, String.Empty)
            End If
            _Table.Part.SelectRange(_Table.RowStart(Math.Min(row, rows.Length - 1)), 0)
            Return True
        End Function
    End Class

    Public Class TableColumn
        Private ReadOnly _Table As Table
        Private ReadOnly _Column As Integer

        Friend Sub New(ByVal table As Table, ByVal column As Integer)
            _Table = table
            _Column = column
        End Sub

        Friend ReadOnly Property Column() As Integer
            Get
                Return _Column
            End Get
        End Property

        ' Width in twips.
        Public Property Width() As Integer
            Get
                Return _Table.ColumnWidths(_Column - 1)
            End Get
            Set(ByVal value As Integer)
                _Table.ColumnWidths(_Column - 1) = Math.Max(144, value)
                _Table.ApplyTabs()
            End Set
        End Property
    End Class

    Public Class TableColumnCollection
        Implements IEnumerable

        Private ReadOnly _Table As Table

        Friend Sub New(ByVal table As Table)
            _Table = table
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Table.ColumnCount
            End Get
        End Property

        Public ReadOnly Property CanAdd() As Boolean
            Get
                Return _Table.Part IsNot Nothing AndAlso _Table.ColumnCount < 63
            End Get
        End Property

        Public ReadOnly Property CanRemove() As Boolean
            Get
                Return _Table.Part IsNot Nothing
            End Get
        End Property

        Public Function GetItem() As TableColumn
            Dim row, column As Integer
            If Not _Table.CurrentCell(row, column) Then Return Nothing
            Return New TableColumn(_Table, column)
        End Function

        ' Adds an empty column before or after the column at the input position, as wide as it.
        Public Function Add(ByVal position As TableAddPosition) As Boolean
            If _Table.Part Is Nothing Then Return False
            Dim ok As Boolean
            _Table.Part.Owner.Batch(Sub() ok = AddColumn(position))
            Return ok
        End Function

        Private Function AddColumn(ByVal position As TableAddPosition) As Boolean
            Dim row, column As Integer
            If Not CanAdd OrElse Not _Table.CurrentCell(row, column) Then Return False
            Dim caret As Integer = _Table.Part.Box.SelectionStart
            For r As Integer = _Table.RowCount To 1 Step -1
                Dim start, length As Integer
                _Table.CellBounds(r, column, start, length)
                If position = TableAddPosition.After Then
                    _Table.Edit(start + length, 0, ControlChars.Tab)
                Else
                    _Table.Edit(start, 0, ControlChars.Tab)
                End If
            Next
            _Table.ColumnWidths.Insert(If(position = TableAddPosition.After, column, column - 1), _Table.ColumnWidths(column - 1))
            _Table.ApplyTabs()
            Dim cs, cl As Integer
            _Table.CellBounds(row, If(position = TableAddPosition.After, column + 1, column), cs, cl)
            _Table.Part.SelectRange(cs, 0)
            Return True
        End Function

        ' Removes the column at the input position; the last column removes the table.
        Public Function Remove() As Boolean
            If _Table.Part Is Nothing Then Return False
            Dim ok As Boolean
            _Table.Part.Owner.Batch(Sub() ok = RemoveColumn())
            Return ok
        End Function

        Private Function RemoveColumn() As Boolean
            Dim row, column As Integer
            If Not _Table.CurrentCell(row, column) Then Return False
            If _Table.ColumnCount = 1 Then
                _Table.Remove()
                Return True
            End If
            Dim last As Boolean = (column = _Table.ColumnCount)
            For r As Integer = _Table.RowCount To 1 Step -1
                Dim start, length As Integer
                _Table.CellBounds(r, column, start, length)
                If last Then
                    _Table.Edit(start - 1, length + 1, String.Empty)
                Else
                    _Table.Edit(start, length + 1, String.Empty)
                End If
            Next
            _Table.ColumnWidths.RemoveAt(column - 1)
            _Table.ApplyTabs()
            Dim cs, cl As Integer
            _Table.CellBounds(row, Math.Min(column, _Table.ColumnCount), cs, cl)
            _Table.Part.SelectRange(cs, 0)
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of TableColumn)
            For i As Integer = 1 To _Table.ColumnWidths.Count
                list.Add(New TableColumn(_Table, i))
            Next
            Return list.GetEnumerator
        End Function
    End Class

    Public Class TableCell
        Private ReadOnly _Table As Table
        Private ReadOnly _Row As Integer
        Private ReadOnly _Column As Integer

        Friend Sub New(ByVal table As Table, ByVal row As Integer, ByVal column As Integer)
            _Table = table
            _Row = row
            _Column = column
        End Sub

        Public ReadOnly Property Row() As Integer
            Get
                Return _Row
            End Get
        End Property

        Public ReadOnly Property Column() As Integer
            Get
                Return _Column
            End Get
        End Property

        Public Sub [Select]()
            Dim start, length As Integer
            _Table.CellBounds(_Row, _Column, start, length)
            _Table.Part.SelectRange(start, length)
        End Sub
    End Class

    Public Class TableCellCollection
        Private ReadOnly _Table As Table

        Friend Sub New(ByVal table As Table)
            _Table = table
        End Sub

        Public Function GetItem() As TableCell
            Dim row, column As Integer
            If Not _Table.CurrentCell(row, column) Then Return Nothing
            Return New TableCell(_Table, row, column)
        End Function

    End Class

End Namespace
