' Stand-in for the Janus GridEX grid control (Janus.Windows.GridEX.GridEX and its row, table,
' column collection, format style and event argument classes) on a WinForms DataGridView. It shows
' the rows of DataSource/DataMember with the columns of its layout, groups them by the layout's
' group column (collapsible group rows), sorts them by its sort keys, paints ellipsis buttons on
' columns with a ButtonStyle, and raises SelectionChanged, ColumnButtonClick and RowDrag.
Namespace Janus.Windows.GridEX

    Public Class GridEXFormatStyle
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        ' The control whose look follows this style.
        Friend Target As Control

        Public Property BackColor() As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
                If Target IsNot Nothing AndAlso Not value.IsEmpty Then Target.BackColor = value
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return _foreColor
            End Get
            Set(ByVal value As Color)
                _foreColor = value
                If Target IsNot Nothing AndAlso Not value.IsEmpty Then Target.ForeColor = value
            End Set
        End Property
    End Class

    Public Class GridEXControlStyle
        Public Property ButtonAppearance As ButtonAppearance = ButtonAppearance.Regular
    End Class

    Public Class GridEXRow
        Private ReadOnly _rowType As RowType
        Private ReadOnly _dataRow As Object
        Friend ReadOnly GroupValue As String
        Friend ReadOnly GroupCount As Integer

        Friend Sub New(ByVal rowType As RowType, ByVal dataRow As Object, ByVal groupValue As String, ByVal groupCount As Integer)
            _rowType = rowType
            _dataRow = dataRow
            Me.GroupValue = groupValue
            Me.GroupCount = groupCount
        End Sub

        Public ReadOnly Property RowType() As RowType
            Get
                Return _rowType
            End Get
        End Property

        ' The source row (a DataRowView for DataTable/DataSet sources); Nothing for group rows.
        Public ReadOnly Property DataRow() As Object
            Get
                Return _dataRow
            End Get
        End Property
    End Class

    Public Class GridEXColumnCollection
        Implements IEnumerable(Of GridEXColumn)

        Private ReadOnly _list As New List(Of GridEXColumn)

        Default Public ReadOnly Property Item(ByVal key As String) As GridEXColumn
            Get
                Return _list.FirstOrDefault(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXColumn
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Friend Sub Fill(ByVal columns As IEnumerable(Of GridEXColumn))
            _list.Clear()
            _list.AddRange(columns)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridEXColumn) Implements IEnumerable(Of GridEXColumn).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class GridEXTable
        Private ReadOnly _columns As New GridEXColumnCollection

        Public ReadOnly Property Columns() As GridEXColumnCollection
            Get
                Return _columns
            End Get
        End Property
    End Class

    Public Class RowDragEventArgs
        Inherits EventArgs

        Private ReadOnly _button As MouseButtons

        Public Sub New(ByVal button As MouseButtons)
            _button = button
        End Sub

        Public ReadOnly Property Button() As MouseButtons
            Get
                Return _button
            End Get
        End Property
    End Class

    Public Class ColumnActionEventArgs
        Inherits EventArgs

        Private ReadOnly _column As GridEXColumn

        Public Sub New(ByVal column As GridEXColumn)
            _column = column
        End Sub

        Public ReadOnly Property Column() As GridEXColumn
            Get
                Return _column
            End Get
        End Property
    End Class

    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        Private Const ButtonWidth As Integer = 18

        Private WithEvents _grid As New DataGridView
        Private ReadOnly _infoBox As New Label
        Private ReadOnly _navigator As New Label
        Private ReadOnly _rootTable As New GridEXTable
        Private ReadOnly _rows As New List(Of GridEXRow)
        Private ReadOnly _expanded As New Dictionary(Of String, Boolean)
        Private ReadOnly _builtInTexts As New Dictionary(Of GridEXBuiltInText, String)
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _list As IList
        Private _layout As GridEXLayout
        Private _groupMode As GroupMode = GroupMode.Default
        Private _initializing As Boolean
        Private _rebuilding As Boolean
        Private _refreshPending As Boolean
        Private _dragButton As MouseButtons = MouseButtons.None
        Private _dragStart As Point
        Private _hideSelection As HideSelection = HideSelection.Highlight
        Private _groupByBoxVisible As Boolean = True
        ' The current row SelectionChanged last reported; none yet, so the first layout reports.
        Private _selectedKey As Object = New Object
        Private _downRow As Integer = -1

        Public Event SelectionChanged As EventHandler
        Public Event ColumnButtonClick As EventHandler(Of ColumnActionEventArgs)
        Public Event RowDrag As EventHandler(Of RowDragEventArgs)

        ''' <summary>
        ''' AllowColumnDrag, AllowEdit, CardHeaders, CenterSingleCard, ColumnSetHeaders,
        ''' TableHeaders, TreeLines and VisualStyle are only stored in this stub, and nothing reads
        ''' them. In GridEX they change editing and drawing.
        ''' </summary>
        Public Property AllowColumnDrag As Boolean = True
        Public Property AllowEdit As InheritableBoolean = InheritableBoolean.Default
        Public Property CardHeaders As Boolean = True
        Public Property CenterSingleCard As Boolean = True
        Public Property ColumnSetHeaders As InheritableBoolean = InheritableBoolean.Default
        Public Property TableHeaders As InheritableBoolean = InheritableBoolean.Default
        Public Property TreeLines As Boolean = True
        Public Property VisualStyle As VisualStyle = VisualStyle.Standard
        ''' <summary>
        ''' EditorsControlStyle is never read here, so ButtonAppearance has no effect on the
        ''' ellipsis buttons. They are always drawn as plain buttons.
        ''' </summary>
        Public ReadOnly Property EditorsControlStyle As New GridEXControlStyle
        Public ReadOnly Property GroupByBoxInfoFormatStyle As New GridEXFormatStyle
        ''' <summary>
        ''' TableHeaderFormatStyle is given no Target, so its colors show nowhere here. GridEX draws
        ''' the table header in these colors.
        ''' </summary>
        Public ReadOnly Property TableHeaderFormatStyle As New GridEXFormatStyle

        Public Sub New()
            _grid.Dock = DockStyle.Fill
            ' The inner grid is always read-only, whatever AllowEdit holds. In GridEX, cells can
            ' be edited.
            _grid.ReadOnly = True
            _grid.AllowUserToAddRows = False
            _grid.AllowUserToDeleteRows = False
            _grid.AllowUserToResizeRows = False
            _grid.AllowUserToOrderColumns = False
            _grid.RowHeadersVisible = False
            _grid.MultiSelect = False
            _grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            _grid.BackgroundColor = SystemColors.Window
            _grid.BorderStyle = BorderStyle.FixedSingle
            _grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            _infoBox.Dock = DockStyle.Top
            _infoBox.Height = 24
            _infoBox.TextAlign = ContentAlignment.MiddleLeft
            _infoBox.BackColor = SystemColors.ControlDark
            _infoBox.ForeColor = SystemColors.ControlLightLight
            ' The group-by box is only a label. Dropping a column header on it does nothing,
            ' whereas in GridEX that groups the rows by that column.
            _infoBox.Text = "Drag a column header here to group by that column."
            _navigator.Dock = DockStyle.Bottom
            _navigator.Height = 18
            _navigator.TextAlign = ContentAlignment.MiddleLeft
            _navigator.Visible = False
            GroupByBoxInfoFormatStyle.Target = _infoBox
            Controls.Add(_grid)
            Controls.Add(_infoBox)
            Controls.Add(_navigator)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            If _rootTable.Columns.Count = 0 AndAlso _layout Is Nothing AndAlso _list IsNot Nothing Then
                RetrieveStructure()
            Else
                BuildColumns()
                Refetch()
            End If
        End Sub

        ' ---- settings -------------------------------------------------------------------------

        Public Property DataSource() As Object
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

        Public Property DesignTimeLayout() As GridEXLayout
            Get
                Return _layout
            End Get
            Set(ByVal value As GridEXLayout)
                _layout = value
                If _layout IsNot Nothing Then
                    _rootTable.Columns.Fill(_layout.Columns)
                    Select Case _layout.Setting("GroupMode")
                        Case "Collapsed" : _groupMode = GroupMode.Collapsed
                        Case "Expanded" : _groupMode = GroupMode.Expanded
                    End Select
                    If _layout.Setting("ColumnHeaders") = "False" Then _grid.ColumnHeadersVisible = False
                End If
                BuildColumns()
                Refetch()
            End Set
        End Property

        Public ReadOnly Property RootTable() As GridEXTable
            Get
                Return _rootTable
            End Get
        End Property

        Public Property ColumnAutoResize() As Boolean
            Get
                Return _grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(ByVal value As Boolean)
                _grid.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public Property GroupByBoxVisible() As Boolean
            Get
                Return _groupByBoxVisible
            End Get
            Set(ByVal value As Boolean)
                _groupByBoxVisible = value
                _infoBox.Visible = value
            End Set
        End Property

        Public Property RecordNavigator() As Boolean
            Get
                Return _navigator.Visible
            End Get
            Set(ByVal value As Boolean)
                _navigator.Visible = value
                ShowNavigator()
            End Set
        End Property

        Public Property HideSelection() As HideSelection
            Get
                Return _hideSelection
            End Get
            Set(ByVal value As HideSelection)
                _hideSelection = value
                ShowSelectionColors()
            End Set
        End Property

        ' Texts the grid shows itself; GroupByBoxInfo is the text of the group-by box.
        Public Property BuiltInTexts(ByVal item As GridEXBuiltInText) As String
            Get
                Dim s As String = Nothing
                If _builtInTexts.TryGetValue(item, s) Then Return s
                Return If(item = GridEXBuiltInText.GroupByBoxInfo, _infoBox.Text, "")
            End Get
            Set(ByVal value As String)
                _builtInTexts(item) = value
                If item = GridEXBuiltInText.GroupByBoxInfo Then _infoBox.Text = value
            End Set
        End Property

        ' Collapsed or Expanded opens or closes every group; the same mode set again keeps the
        ' groups as the user left them.
        Public Property GroupMode() As GroupMode
            Get
                Return _groupMode
            End Get
            Set(ByVal value As GroupMode)
                If value = _groupMode Then Exit Property
                _groupMode = value
                _expanded.Clear()
                ShowRows()
            End Set
        End Property

        ' ---- rows ----------------------------------------------------------------------------

        ' The index of the current row among the shown rows (group and record rows), -1 for none.
        Public Property Row() As Integer
            Get
                If _grid.CurrentRow Is Nothing Then Return -1
                Return _grid.CurrentRow.Index
            End Get
            Set(ByVal value As Integer)
                MoveTo(value)
            End Set
        End Property

        ' The index of the first row scrolled into view.
        Public Property FirstRow() As Integer
            Get
                Return _grid.FirstDisplayedScrollingRowIndex
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < _grid.Rows.Count Then
                    Try
                        _grid.FirstDisplayedScrollingRowIndex = value
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        Public Function GetRow() As GridEXRow
            If _grid.CurrentRow Is Nothing OrElse _grid.CurrentRow.Index >= _rows.Count Then Return Nothing
            Return _rows(_grid.CurrentRow.Index)
        End Function

        ' The value of a column (by key or by index) in the current record row; Nothing when the
        ' current row is no record row.
        Public Function GetValue(ByVal column As Object) As Object
            Dim r As GridEXRow = GetRow()
            If r Is Nothing OrElse r.RowType <> RowType.Record Then Return Nothing
            Dim c As GridEXColumn
            If TypeOf column Is GridEXColumn Then
                c = DirectCast(column, GridEXColumn)
            ElseIf TypeOf column Is String Then
                c = _rootTable.Columns(CStr(column))
            Else
                Dim i As Integer = CInt(column)
                c = If(i >= 0 AndAlso i < _rootTable.Columns.Count, _rootTable.Columns(i), Nothing)
            End If
            If c Is Nothing Then Return Nothing
            Return DataAccess.Field(r.DataRow, c.DataMember)
        End Function

        ' Makes the first record (from startRow, searching forward for a positive direction) whose
        ' column value matches the current row, opening its group when closed.
        Public Function Find(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value As Object, ByVal startRow As Integer, ByVal direction As Integer) As Boolean
            If column Is Nothing Then Return False
            Dim records As List(Of Object) = SortedRecords()
            For Each rec As Object In records
                Dim same As Boolean = DataAccess.SameValue(value, DataAccess.Field(rec, column.DataMember))
                ' Any operator other than Equal acts as not-equal here. In GridEX, operators such
                ' as Contains or GreaterThan test their own conditions.
                If same = (conditionOperator = ConditionOperator.Equal) Then
                    Dim g As String = GroupOf(rec)
                    If g IsNot Nothing AndAlso Not IsExpanded(g) Then
                        _expanded(g) = True
                        ShowRows()
                    End If
                    Dim index As Integer = _rows.FindIndex(Function(r) r.RowType = RowType.Record AndAlso RecordKey(r.DataRow) Is RecordKey(rec))
                    ' With a negative direction, the first match from the top is taken, not the
                    ' nearest match before startRow that a backward search in GridEX finds.
                    If index >= startRow OrElse direction < 0 Then
                        MoveTo(index)
                        Return True
                    End If
                End If
            Next
            Return False
        End Function

        ' Reads the rows of the source again.
        Public Sub Refetch()
            _refreshPending = False
            ShowRows()
        End Sub

        ' Makes one column for each field of the source.
        Public Sub RetrieveStructure()
            Dim cols As New List(Of GridEXColumn)
            Dim props As PropertyDescriptorCollection = Nothing
            If TypeOf _list Is ITypedList Then
                props = DirectCast(_list, ITypedList).GetItemProperties(Nothing)
            ElseIf _list IsNot Nothing AndAlso _list.Count > 0 Then
                props = TypeDescriptor.GetProperties(_list(0))
            End If
            If props IsNot Nothing Then
                For Each p As PropertyDescriptor In props
                    Dim c As New GridEXColumn
                    c.Key = p.Name : c.DataMember = p.Name : c.Caption = p.DisplayName
                    c.Position = cols.Count
                    c.IsCheckBox = p.PropertyType Is GetType(Boolean)
                    cols.Add(c)
                Next
            End If
            _rootTable.Columns.Fill(cols)
            BuildColumns()
            Refetch()
        End Sub

        Private Sub Bind()
            Dim bl As IBindingList = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then RemoveHandler bl.ListChanged, AddressOf OnListChanged
            _list = DataAccess.GetList(_dataSource, _dataMember)
            bl = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf OnListChanged
            If _rootTable.Columns.Count = 0 AndAlso _layout Is Nothing AndAlso Not _initializing Then
                RetrieveStructure()
            Else
                Refetch()
            End If
        End Sub

        ' Changes of the source show after the current event (many changes, one refresh).
        Private Sub OnListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If _refreshPending Then Exit Sub
            If IsHandleCreated Then
                _refreshPending = True
                BeginInvoke(New MethodInvoker(AddressOf RefreshPending))
            Else
                ShowRows()
            End If
        End Sub

        Private Sub RefreshPending()
            If _refreshPending Then Refetch()
        End Sub

        Private Function GroupColumn() As GridEXColumn
            If _layout Is Nothing OrElse _layout.GroupColumns.Count = 0 Then Return Nothing
            ' Only the first group column is used, so rows get a single level of groups. GridEX
            ' nests one level for each group column.
            Dim i As Integer = _layout.GroupColumns(0)
            If i < 0 OrElse i >= _rootTable.Columns.Count Then Return Nothing
            Return _rootTable.Columns(i)
        End Function

        Private Function GroupOf(ByVal rec As Object) As String
            Dim gc As GridEXColumn = GroupColumn()
            If gc Is Nothing Then Return Nothing
            Return DataAccess.Text(rec, gc.DataMember)
        End Function

        Private Function IsExpanded(ByVal group As String) As Boolean
            Dim open As Boolean
            If _expanded.TryGetValue(group, open) Then Return open
            Return _groupMode <> GroupMode.Collapsed
        End Function

        Private Function SortedRecords() As List(Of Object)
            Dim records As New List(Of Object)
            If _list Is Nothing Then Return records
            For Each rec As Object In _list
                records.Add(rec)
            Next
            If _layout IsNot Nothing Then
                For Each i As Integer In _layout.SortColumns.AsEnumerable().Reverse()
                    If i >= 0 AndAlso i < _rootTable.Columns.Count Then
                        Dim member As String = _rootTable.Columns(i).DataMember
                        ' Sort keys compare the field text, ignoring case, so 10 sorts before 9.
                        ' GridEX compares typed values.
                        records = records.OrderBy(Function(r) DataAccess.Text(r, member), StringComparer.CurrentCultureIgnoreCase).ToList()
                    End If
                Next
            End If
            Return records
        End Function

        Private Sub BuildColumns()
            If _initializing Then Exit Sub
            _grid.Columns.Clear()
            Dim gc As GridEXColumn = GroupColumn()
            For Each c As GridEXColumn In _rootTable.Columns.OrderBy(Function(x) x.Position)
                Dim col As DataGridViewColumn
                If c.IsCheckBox Then col = New DataGridViewCheckBoxColumn Else col = New DataGridViewTextBoxColumn
                col.HeaderText = c.Caption
                col.Name = c.Key
                col.Tag = c
                ' Headers are not sortable here, so clicking a header does not sort the rows,
                ' unlike GridEX, where a header click sorts by that column.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.Visible = c.Visible AndAlso Not (c.HideWhenGrouped AndAlso c Is gc)
                If c.Width > 0 Then
                    col.Width = c.Width
                    col.FillWeight = c.Width
                End If
                _grid.Columns.Add(col)
            Next
        End Sub

        ' Lays out the shown rows (group rows and the records of open groups), keeping the current
        ' record and the scroll position.
        Private Sub ShowRows()
            If _initializing OrElse _grid.Columns.Count = 0 Then
                _rows.Clear()
                _grid.Rows.Clear()
                Exit Sub
            End If
            Dim before As GridEXRow = GetRow()
            Dim keep As Object = KeyOf(before)
            Dim first As Integer = _grid.FirstDisplayedScrollingRowIndex
            _rebuilding = True
            Try
                _rows.Clear()
                Dim records As List(Of Object) = SortedRecords()
                Dim gc As GridEXColumn = GroupColumn()
                If gc Is Nothing Then
                    records.ForEach(Sub(r) _rows.Add(New GridEXRow(RowType.Record, r, Nothing, 0)))
                Else
                    For Each g In records.GroupBy(Function(r) GroupOf(r)).OrderBy(Function(x) x.Key, StringComparer.CurrentCultureIgnoreCase)
                        _rows.Add(New GridEXRow(RowType.GroupHeader, Nothing, g.Key, g.Count))
                        If IsExpanded(g.Key) Then
                            For Each r As Object In g
                                _rows.Add(New GridEXRow(RowType.Record, r, Nothing, 0))
                            Next
                        End If
                    Next
                End If
                _grid.Rows.Clear()
                For Each r As GridEXRow In _rows
                    Dim values(_grid.Columns.Count - 1) As Object
                    If r.RowType = RowType.Record Then
                        For Each col As DataGridViewColumn In _grid.Columns
                            Dim v As Object = DataAccess.Field(r.DataRow, DirectCast(col.Tag, GridEXColumn).DataMember)
                            If TypeOf col Is DataGridViewCheckBoxColumn Then
                                values(col.Index) = (v IsNot Nothing AndAlso CBool(v))
                            Else
                                values(col.Index) = If(v Is Nothing, "", v.ToString)
                            End If
                        Next
                    End If
                    _grid.Rows.Add(values)
                Next
                Dim index As Integer = -1
                If keep IsNot Nothing Then index = _rows.FindIndex(Function(r) keep.Equals(KeyOf(r)))
                If index < 0 AndAlso _rows.Count > 0 Then index = 0
                MoveTo(index)
                FirstRow = Math.Min(first, _rows.Count - 1)
            Finally
                _rebuilding = False
            End Try
            ShowNavigator()
            NotifySelection()
        End Sub

        ' What identifies a shown row across rebuilds: the DataRow of a record, the value of a group.
        Private Shared Function KeyOf(ByVal r As GridEXRow) As Object
            If r Is Nothing Then Return Nothing
            If r.RowType = RowType.GroupHeader Then Return "group:" & r.GroupValue
            Return RecordKey(r.DataRow)
        End Function

        Private Shared Function RecordKey(ByVal rec As Object) As Object
            If TypeOf rec Is DataRowView Then Return DirectCast(rec, DataRowView).Row
            Return rec
        End Function

        Private Sub MoveTo(ByVal index As Integer)
            If index < 0 OrElse index >= _grid.Rows.Count Then
                _grid.CurrentCell = Nothing
                Exit Sub
            End If
            Dim col As DataGridViewColumn = FirstVisibleColumn()
            If col Is Nothing Then Exit Sub
            _grid.CurrentCell = _grid.Rows(index).Cells(col.Index)
            _grid.Rows(index).Selected = True
        End Sub

        Private Function FirstVisibleColumn() As DataGridViewColumn
            Return _grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
        End Function

        Private Sub ShowNavigator()
            If Not _navigator.Visible Then Exit Sub
            Dim count As Integer = _rows.Where(Function(r) r.RowType = RowType.Record).Count()
            _navigator.Text = String.Format("  Record {0} of {1}", Row + 1, count)
        End Sub

        Private Sub ShowSelectionColors()
            Dim active As Boolean = _grid.Focused OrElse _hideSelection = HideSelection.Highlight
            _grid.DefaultCellStyle.SelectionBackColor = If(active, SystemColors.Highlight, SystemColors.ControlDark)
            _grid.DefaultCellStyle.SelectionForeColor = If(active, SystemColors.HighlightText, SystemColors.ControlText)
        End Sub

        ' ---- grid events ---------------------------------------------------------------------

        Private Sub _grid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _grid.SelectionChanged
            If _rebuilding Then Exit Sub
            ShowNavigator()
            NotifySelection()
        End Sub

        ' Raises SelectionChanged once per change of the current row.
        Private Sub NotifySelection()
            Dim key As Object = KeyOf(GetRow())
            If Equals(key, _selectedKey) Then Exit Sub
            _selectedKey = key
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub _grid_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles _grid.Enter, _grid.Leave
            ShowSelectionColors()
        End Sub

        Private Sub _grid_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles _grid.CellPainting
            If e.RowIndex < 0 OrElse e.RowIndex >= _rows.Count OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim r As GridEXRow = _rows(e.RowIndex)
            If r.RowType = RowType.GroupHeader Then
                ' A group row is one band: the first visible cell draws the sign and the text.
                Using b As New SolidBrush(If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionBackColor, SystemColors.Control))
                    e.Graphics.FillRectangle(b, e.CellBounds)
                End Using
                If e.ColumnIndex = FirstVisibleColumn().Index Then
                    Dim fore As Color = If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, SystemColors.ControlText)
                    Dim gc As GridEXColumn = GroupColumn()
                    Dim text As String = String.Format("{0} {1}: {2} ({3})", If(IsExpanded(r.GroupValue), "[-]", "[+]"), gc.Caption, r.GroupValue, r.GroupCount)
                    Dim area As New Rectangle(e.CellBounds.X + 2, e.CellBounds.Y, _grid.DisplayRectangle.Width - e.CellBounds.X, e.CellBounds.Height)
                    e.Graphics.SetClip(area)
                    Using f As New Font(_grid.Font, FontStyle.Bold)
                        TextRenderer.DrawText(e.Graphics, text, f, area, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.NoPrefix)
                    End Using
                    e.Graphics.ResetClip()
                End If
                e.Handled = True
            ElseIf DirectCast(_grid.Columns(e.ColumnIndex).Tag, GridEXColumn).HasButton Then
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                Dim rect As Rectangle = ButtonRect(e.CellBounds)
                ControlPaint.DrawButton(e.Graphics, rect, ButtonState.Normal)
                TextRenderer.DrawText(e.Graphics, "...", _grid.Font, rect, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                e.Handled = True
            End If
        End Sub

        Private Shared Function ButtonRect(ByVal cell As Rectangle) As Rectangle
            Return New Rectangle(cell.Right - ButtonWidth - 1, cell.Y + 1, ButtonWidth, cell.Height - 3)
        End Function

        Private Sub _grid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles _grid.CellMouseClick
            If e.RowIndex < 0 OrElse e.RowIndex >= _rows.Count OrElse e.ColumnIndex < 0 OrElse e.Button <> MouseButtons.Left Then Exit Sub
            ' A press on one row released on another is a drag, not a click.
            If e.RowIndex <> _downRow Then Exit Sub
            Dim r As GridEXRow = _rows(e.RowIndex)
            If r.RowType = RowType.GroupHeader Then
                ToggleGroup(r)
            Else
                Dim c As GridEXColumn = DirectCast(_grid.Columns(e.ColumnIndex).Tag, GridEXColumn)
                Dim cell As Rectangle = _grid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                If c.HasButton AndAlso ButtonRect(New Rectangle(0, 0, cell.Width, cell.Height)).Contains(e.Location) Then
                    RaiseEvent ColumnButtonClick(Me, New ColumnActionEventArgs(c))
                End If
            End If
        End Sub

        Private Sub _grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _grid.KeyDown
            Dim r As GridEXRow = GetRow()
            If r IsNot Nothing AndAlso r.RowType = RowType.GroupHeader AndAlso _
                (e.KeyCode = Keys.Space OrElse (e.KeyCode = Keys.Left AndAlso IsExpanded(r.GroupValue)) OrElse (e.KeyCode = Keys.Right AndAlso Not IsExpanded(r.GroupValue))) Then
                ToggleGroup(r)
                e.Handled = True
            End If
        End Sub

        Private Sub ToggleGroup(ByVal r As GridEXRow)
            _expanded(r.GroupValue) = Not IsExpanded(r.GroupValue)
            ShowRows()
        End Sub

        ' A left or right press on a row followed by a move past the drag size raises RowDrag.
        Private Sub _grid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _grid.MouseDown
            Dim hit As DataGridView.HitTestInfo = _grid.HitTest(e.X, e.Y)
            _downRow = hit.RowIndex
            If hit.RowIndex >= 0 AndAlso hit.Type = DataGridViewHitTestType.Cell Then
                _dragButton = e.Button
                _dragStart = e.Location
            Else
                _dragButton = MouseButtons.None
            End If
        End Sub

        Private Sub _grid_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _grid.MouseUp
            _dragButton = MouseButtons.None
        End Sub

        Private Sub _grid_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _grid.MouseMove
            If _dragButton = MouseButtons.None OrElse (e.Button And _dragButton) = MouseButtons.None Then Exit Sub
            Dim area As Size = SystemInformation.DragSize
            If Math.Abs(e.X - _dragStart.X) > area.Width \ 2 OrElse Math.Abs(e.Y - _dragStart.Y) > area.Height \ 2 Then
                Dim button As MouseButtons = _dragButton
                _dragButton = MouseButtons.None
                RaiseEvent RowDrag(Me, New RowDragEventArgs(button))
            End If
        End Sub
    End Class

End Namespace
