' Stand-in for the Janus GridEX edit controls (namespace Janus.Windows.GridEX.EditControls):
' EditBase, EditBox, NumericEditBox on a WinForms TextBox and MultiColumnCombo on an owner-drawn
' ComboBox that lists its DataSource rows with the columns, preview row and format conditions of
' its GridEXLayout.
Namespace Janus.Windows.GridEX.EditControls

    Public Class EditBase
        Inherits TextBox

        Public Property AutoScrollMargin As Size
        Public Property AutoScrollMinSize As Size

        Public Property TextAlignment() As TextAlignment
            Get
                Select Case TextAlign
                    Case HorizontalAlignment.Center : Return TextAlignment.Center
                    Case HorizontalAlignment.Right : Return TextAlignment.Far
                    Case Else : Return TextAlignment.Near
                End Select
            End Get
            Set(ByVal value As TextAlignment)
                Select Case value
                    Case TextAlignment.Center : TextAlign = HorizontalAlignment.Center
                    Case TextAlignment.Far : TextAlign = HorizontalAlignment.Right
                    Case Else : TextAlign = HorizontalAlignment.Left
                End Select
            End Set
        End Property
    End Class

    Public Class EditBox
        Inherits EditBase
    End Class

    ' A text box for numbers: Value reads the typed text as a number of ValueType ("(5)" is -5
    ' when AllowParentheses is on, empty text is 0) and writes it with DecimalDigits decimals.
    Public Class NumericEditBox
        Inherits EditBase

        Public Property AllowParentheses As TriState = TriState.Empty
        Public Property DecimalDigits As Integer = 2
        Public Property ValueType As NumericEditValueType = NumericEditValueType.Decimal

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
            Text = "0"
        End Sub

        Public Property Value() As Object
            Get
                Dim s As String = Text.Trim
                Dim negative As Boolean = False
                If AllowParentheses = TriState.True AndAlso s.StartsWith("(") AndAlso s.EndsWith(")") Then
                    negative = True
                    s = s.Substring(1, s.Length - 2).Trim
                End If
                Dim d As Decimal = 0
                If s <> "" AndAlso Not Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) Then d = 0
                If negative Then d = -d
                Select Case ValueType
                    Case NumericEditValueType.Integer : Return CInt(Math.Round(d))
                    Case NumericEditValueType.Double : Return CDbl(d)
                    Case Else : Return Math.Round(d, DecimalDigits)
                End Select
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse value Is DBNull.Value Then
                    Text = ""
                Else
                    Text = CDec(value).ToString("N" & If(ValueType = NumericEditValueType.Integer, 0, DecimalDigits)).Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "")
                End If
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim c As Char = e.KeyChar
            Dim ok As Boolean = Char.IsDigit(c) OrElse Char.IsControl(c) OrElse c = "-"c
            If AllowParentheses = TriState.True AndAlso (c = "("c OrElse c = ")"c) Then ok = True
            If ValueType <> NumericEditValueType.Integer AndAlso DecimalDigits > 0 AndAlso _
                c.ToString = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then ok = True
            If Not ok Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ' A drop-down list of the rows of DataSource/DataMember. Each entry shows the visible columns
    ' of DesignTimeLayout and, when the layout has a preview row, the PreviewRowMember field in a
    ' small italic line below; rows matching a format condition take its colour and font style.
    ' Value is the ValueMember field of the selected row; ValueChanged is raised when it changes.
    Public Class MultiColumnCombo
        Inherits ComboBox
        Implements ISupportInitialize

        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _displayMember As String = ""
        Private _valueMember As String = ""
        Private _list As IList
        Private _layout As GridEXLayout
        Private _lastValue As Object
        Private _filling As Boolean
        Private _setting As Boolean
        Private _initializing As Boolean
        Private _previewFont As Font

        Public Event ValueChanged As EventHandler

        Public Property AutoScrollMargin As Size
        Public Property AutoScrollMinSize As Size
        Public Property TextAlignment As TextAlignment = TextAlignment.Near
        Public Property [ReadOnly] As Boolean

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawVariable
            IntegralHeight = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Fill()
        End Sub

        Public Property ComboStyle() As ComboStyle
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyle.DropDownList, ComboStyle.Combo)
            End Get
            Set(ByVal value As ComboStyle)
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows Property DataSource() As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                Bind()
            End Set
        End Property

        Public Property DataMember() As String
            Get
                Return _dataMember
            End Get
            Set(ByVal value As String)
                _dataMember = If(value, "")
                Bind()
            End Set
        End Property

        Public Shadows Property DisplayMember() As String
            Get
                Return _displayMember
            End Get
            Set(ByVal value As String)
                _displayMember = If(value, "")
                Fill()
            End Set
        End Property

        Public Shadows Property ValueMember() As String
            Get
                Return _valueMember
            End Get
            Set(ByVal value As String)
                _valueMember = If(value, "")
                Fill()
            End Set
        End Property

        Public Property DesignTimeLayout() As GridEXLayout
            Get
                Return _layout
            End Get
            Set(ByVal value As GridEXLayout)
                _layout = value
                If _layout IsNot Nothing Then
                    If _displayMember = "" Then _displayMember = _layout.Setting("DisplayMember")
                    If _valueMember = "" Then _valueMember = _layout.Setting("ValueMember")
                End If
                Fill()
            End Set
        End Property

        Public Property Value() As Object
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return DataAccess.Field(DirectCast(Items(SelectedIndex), ComboRow).Row, _valueMember)
            End Get
            Set(ByVal value As Object)
                _setting = True
                Try
                    SelectedIndex = IndexOfValue(value)
                Finally
                    _setting = False
                End Try
                Invalidate()
                CheckValueChanged()
            End Set
        End Property

        Public Shadows Property SelectedItem() As Object
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return DirectCast(Items(SelectedIndex), ComboRow).Row
            End Get
            Set(ByVal value As Object)
                Dim index As Integer = -1
                For i As Integer = 0 To Items.Count - 1
                    If DirectCast(Items(i), ComboRow).Row Is value Then index = i
                Next
                SelectedIndex = index
            End Set
        End Property

        Public Sub Clear()
            SelectedIndex = -1
            If DropDownStyle <> ComboBoxStyle.DropDownList Then MyBase.Text = ""
            CheckValueChanged()
        End Sub

        Private Function IndexOfValue(ByVal value As Object) As Integer
            If value Is Nothing Then Return -1
            For i As Integer = 0 To Items.Count - 1
                If DataAccess.SameValue(value, DataAccess.Field(DirectCast(Items(i), ComboRow).Row, _valueMember)) Then Return i
            Next
            Return -1
        End Function

        Private Sub Bind()
            Dim bl As IBindingList = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then RemoveHandler bl.ListChanged, AddressOf OnListChanged
            _list = DataAccess.GetList(_dataSource, _dataMember)
            bl = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf OnListChanged
            Fill()
        End Sub

        Private Sub OnListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            Fill()
        End Sub

        ' Rebuilds the entries from the rows, keeping the selected value where its row remains.
        Private Sub Fill()
            If _initializing Then Exit Sub
            Dim keep As Object = _lastValue
            _filling = True
            Try
                BeginUpdate()
                Items.Clear()
                If _list IsNot Nothing Then
                    For Each row As Object In _list
                        Items.Add(New ComboRow(Me, row))
                    Next
                End If
                EndUpdate()
                ' The list is as high as its first twelve entries.
                Dim itemHeight As Integer = Font.Height + 2 + If(ShowPreview(), PreviewFont.Height, 0)
                DropDownHeight = Math.Max(itemHeight, Math.Min(Items.Count, 12) * itemHeight + 2)
                SelectedIndex = IndexOfValue(keep)
            Finally
                _filling = False
            End Try
            Invalidate()
            CheckValueChanged()
        End Sub

        Private Sub CheckValueChanged()
            Dim v As Object = Value
            If Not DataAccess.SameValue(v, _lastValue) Then
                _lastValue = v
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _filling AndAlso Not _setting Then CheckValueChanged()
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            MyBase.OnDropDown(e)
            If [ReadOnly] Then
                DroppedDown = False
                Exit Sub
            End If
            ' Widen the list so the preview line (e.g. a file path) can be read.
            Dim w As Integer = Width
            For Each r As ComboRow In Items
                w = Math.Max(w, TextRenderer.MeasureText(r.ToString, Font).Width + 8)
                If ShowPreview() Then w = Math.Max(w, TextRenderer.MeasureText(PreviewText(r.Row), PreviewFont).Width + 8)
            Next
            DropDownWidth = Math.Min(w, Math.Max(Width, 640))
            ' Mono sizes a short list by ItemHeight alone.
            ItemHeight = Font.Height + 2 + If(ShowPreview(), PreviewFont.Height, 0)
        End Sub

        ' ReadOnly keeps the user from changing the selection; the code still can.
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If [ReadOnly] AndAlso e.KeyCode <> Keys.Tab Then
                e.Handled = True
                e.SuppressKeyPress = True
                Exit Sub
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If [ReadOnly] Then Exit Sub
            MyBase.OnMouseWheel(e)
        End Sub

        Private Function ShowPreview() As Boolean
            Return _layout IsNot Nothing AndAlso _layout.IsOn("PreviewRow") AndAlso _layout.Setting("PreviewRowMember") <> ""
        End Function

        Private Function PreviewText(ByVal row As Object) As String
            Return DataAccess.Text(row, _layout.Setting("PreviewRowMember"))
        End Function

        Private ReadOnly Property PreviewFont() As Font
            Get
                If _previewFont Is Nothing Then _previewFont = New Font(Font.FontFamily, Math.Max(6.0F, Font.Size - 1.5F), FontStyle.Italic)
                Return _previewFont
            End Get
        End Property

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            _previewFont = Nothing
            MyBase.OnFontChanged(e)
        End Sub

        Protected Overrides Sub OnMeasureItem(ByVal e As MeasureItemEventArgs)
            e.ItemHeight = Font.Height + 2
            If ShowPreview() Then e.ItemHeight += PreviewFont.Height
            MyBase.OnMeasureItem(e)
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then
                ' No selection: an empty box.
                Using b As New SolidBrush(If(Enabled, SystemColors.Window, SystemColors.Control))
                    e.Graphics.FillRectangle(b, e.Bounds)
                End Using
                Exit Sub
            End If
            e.DrawBackground()
            Dim r As ComboRow = DirectCast(Items(e.Index), ComboRow)
            Dim selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            Dim inEdit As Boolean = (e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit
            Dim cond As GridEXFormatCondition = Nothing
            If _layout IsNot Nothing Then cond = _layout.ConditionFor(r.Row)
            Dim fore As Color = If(selected, SystemColors.HighlightText, ForeColor)
            Dim style As FontStyle = Font.Style
            If cond IsNot Nothing Then
                If Not selected AndAlso Not cond.ForeColor.IsEmpty Then fore = cond.ForeColor
                If cond.Bold Then style = style Or FontStyle.Bold
                If cond.Italic Then style = style Or FontStyle.Italic
            End If
            Dim flags As TextFormatFlags = TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter
            If TextAlignment = TextAlignment.Far Then flags = flags Or TextFormatFlags.Right
            If TextAlignment = TextAlignment.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
            Dim lineHeight As Integer = Font.Height + 2
            Using f As New Font(Font, style)
                Dim cols As List(Of GridEXColumn) = VisibleColumns()
                If inEdit OrElse cols.Count < 2 Then
                    TextRenderer.DrawText(e.Graphics, r.ToString, f, New Rectangle(e.Bounds.X + 2, e.Bounds.Y, e.Bounds.Width - 4, lineHeight), fore, flags)
                Else
                    ' One cell per visible column, sized by the layout widths.
                    Dim total As Integer = cols.Sum(Function(c) Math.Max(c.Width, 1))
                    Dim x As Integer = e.Bounds.X + 2
                    For Each c As GridEXColumn In cols
                        Dim w As Integer = CInt((e.Bounds.Width - 4) * Math.Max(c.Width, 1) / total)
                        TextRenderer.DrawText(e.Graphics, DataAccess.Text(r.Row, c.DataMember), f, New Rectangle(x, e.Bounds.Y, w, lineHeight), fore, flags)
                        x += w
                    Next
                End If
            End Using
            If Not inEdit AndAlso ShowPreview() Then
                Dim pfore As Color = If(selected, SystemColors.HighlightText, SystemColors.GrayText)
                If Not selected AndAlso cond IsNot Nothing AndAlso Not cond.PreviewForeColor.IsEmpty Then pfore = cond.PreviewForeColor
                TextRenderer.DrawText(e.Graphics, PreviewText(r.Row), PreviewFont, _
                    New Rectangle(e.Bounds.X + 2, e.Bounds.Y + lineHeight, e.Bounds.Width - 4, e.Bounds.Height - lineHeight), pfore, flags)
            End If
            e.DrawFocusRectangle()
        End Sub

        Private Function VisibleColumns() As List(Of GridEXColumn)
            If _layout Is Nothing Then Return New List(Of GridEXColumn)
            Return _layout.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.Position).ToList()
        End Function

        ' One entry of the list: the row and its DisplayMember text.
        Private Class ComboRow
            Public ReadOnly Row As Object
            Private ReadOnly _owner As MultiColumnCombo

            Public Sub New(ByVal owner As MultiColumnCombo, ByVal row As Object)
                _owner = owner
                Me.Row = row
            End Sub

            Public Overrides Function ToString() As String
                Return DataAccess.Text(Row, _owner._displayMember)
            End Function
        End Class
    End Class

End Namespace
