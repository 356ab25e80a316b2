' Stand-in for the Janus edit controls (namespace Janus.Windows.EditControls): UIComboBox on a
' WinForms ComboBox (items given by the designer or read from DataSource/DataMember) and
' UIGroupBox on a WinForms GroupBox.
Namespace Janus.Windows.EditControls

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Enum BackgroundStyle
        [Default]
        ControlGroupBackground
    End Enum

    Public Class ItemFormatStyle
        Public Property Alpha As Integer
    End Class

    Public Class UIComboBoxItem
        Public Property Text As String = ""
        Public Property Value As Object
        Public ReadOnly Property FormatStyle As New ItemFormatStyle
        ' The data row the item was read from when the combo is bound.
        Friend Row As Object

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class UIComboBoxItemCollection
        Inherits ObjectModel.Collection(Of UIComboBoxItem)

        Private ReadOnly _owner As UIComboBox

        Friend Sub New(ByVal owner As UIComboBox)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal newItems() As UIComboBoxItem)
            For Each item As UIComboBoxItem In newItems
                Items.Add(item)
            Next
            _owner.ShowItems()
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UIComboBoxItem)
            MyBase.InsertItem(index, item)
            _owner.ShowItems()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            _owner.ShowItems()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _owner.ShowItems()
        End Sub
    End Class

    ' A combo of UIComboBoxItem entries: given by the designer, or one per row of
    ' DataSource/DataMember (Text from DisplayMember, Value from ValueMember). SelectedValue is the
    ' Value of the selected item; with SelectInDataSource the source's current row follows the
    ' selection.
    Public Class UIComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Private ReadOnly _items As UIComboBoxItemCollection
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _displayMember As String = ""
        Private _valueMember As String = ""
        Private _list As IList
        Private _sorted As Boolean
        Private _showing As Boolean
        Private _lastIndex As Integer = -1
        Private _lastValue As Object

        Public Shadows Event SelectedValueChanged As EventHandler

        Public Property SelectInDataSource As Boolean
        Private _borderStyle As Janus.Windows.UI.BorderStyle = Janus.Windows.UI.BorderStyle.FixedSingle
        ''' <summary>
        ''' UseThemes is stored and ignored here, so the box always draws as a plain WinForms
        ''' ComboBox, whereas Janus uses it to turn theme-based drawing on or off.
        ''' </summary>
        Public Property UseThemes As Boolean = True
        Public Property [ReadOnly] As Boolean

        Public Sub New()
            _items = New UIComboBoxItemCollection(Me)
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property BorderStyle() As Janus.Windows.UI.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As Janus.Windows.UI.BorderStyle)
                _borderStyle = value
                FlatStyle = If(value = Janus.Windows.UI.BorderStyle.None, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property

        Public Shadows ReadOnly Property Items() As UIComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property ComboStyle() As ComboStyle
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyle.DropDownList, ComboStyle.Combo)
            End Get
            Set(ByVal value As ComboStyle)
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows Property Sorted() As Boolean
            Get
                Return _sorted
            End Get
            Set(ByVal value As Boolean)
                _sorted = value
                ShowItems()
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
                ReadRows()
            End Set
        End Property

        Public Shadows Property ValueMember() As String
            Get
                Return _valueMember
            End Get
            Set(ByVal value As String)
                _valueMember = If(value, "")
                ReadRows()
            End Set
        End Property

        Public Shadows Property SelectedItem() As UIComboBoxItem
            Get
                Return TryCast(MyBase.SelectedItem, UIComboBoxItem)
            End Get
            Set(ByVal value As UIComboBoxItem)
                MyBase.SelectedIndex = MyBase.Items.IndexOf(value)
            End Set
        End Property

        Public Shadows Property SelectedValue() As Object
            Get
                Dim item As UIComboBoxItem = SelectedItem
                If item Is Nothing Then Return Nothing
                Return item.Value
            End Get
            Set(ByVal value As Object)
                Dim index As Integer = -1
                For i As Integer = 0 To MyBase.Items.Count - 1
                    If GridEX.DataAccess.SameValue(value, DirectCast(MyBase.Items(i), UIComboBoxItem).Value) Then
                        index = i
                        Exit For
                    End If
                Next
                SelectedIndex = index
            End Set
        End Property

        ' With a DropDownList style, setting Text selects the item of that text.
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If DropDownStyle = ComboBoxStyle.DropDownList Then
                    SelectedIndex = FindStringExact(value)
                Else
                    MyBase.Text = value
                End If
            End Set
        End Property

        Private Sub Bind()
            Dim bl As IBindingList = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then RemoveHandler bl.ListChanged, AddressOf OnListChanged
            _list = GridEX.DataAccess.GetList(_dataSource, _dataMember)
            bl = TryCast(_list, IBindingList)
            If bl IsNot Nothing Then AddHandler bl.ListChanged, AddressOf OnListChanged
            ReadRows()
        End Sub

        Private Sub OnListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            ReadRows()
        End Sub

        ' Bound: one item per row of the source.
        Private Sub ReadRows()
            If _list Is Nothing Then Exit Sub
            _showing = True
            Try
                _items.Clear()
                For Each row As Object In _list
                    Dim item As New UIComboBoxItem
                    item.Row = row
                    item.Text = GridEX.DataAccess.Text(row, _displayMember)
                    item.Value = GridEX.DataAccess.Field(row, _valueMember)
                    _items.Add(item)
                Next
            Finally
                _showing = False
            End Try
            ShowItems()
        End Sub

        ' Puts the items into the list (sorted by text when Sorted), keeping the selected value.
        Friend Sub ShowItems()
            If _showing Then Exit Sub
            _showing = True
            Dim keep As Object = SelectedValue
            Dim hadSelection As Boolean = SelectedIndex >= 0
            Try
                BeginUpdate()
                MyBase.Items.Clear()
                Dim shown As IEnumerable(Of UIComboBoxItem) = _items
                If _sorted Then shown = _items.OrderBy(Function(i) i.Text, StringComparer.CurrentCultureIgnoreCase)
                For Each item As UIComboBoxItem In shown
                    MyBase.Items.Add(item)
                Next
                EndUpdate()
            Finally
                _showing = False
            End Try
            If hadSelection Then SelectedValue = keep
            OnSelectedIndexChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If _showing Then Exit Sub
            If SelectedIndex = _lastIndex AndAlso GridEX.DataAccess.SameValue(SelectedValue, _lastValue) Then Exit Sub
            _lastIndex = SelectedIndex
            _lastValue = SelectedValue
            If SelectInDataSource AndAlso SelectedItem IsNot Nothing AndAlso _list IsNot Nothing AndAlso BindingContext IsNot Nothing Then
                Try
                    BindingContext(_dataSource, _dataMember).Position = _list.IndexOf(SelectedItem.Row)
                Catch ex As ArgumentException
                End Try
            End If
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
        End Sub

        ' ReadOnly keeps the user from changing the selection; the code still can.
        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            MyBase.OnDropDown(e)
            If [ReadOnly] Then DroppedDown = False
        End Sub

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
    End Class

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        ''' <summary>
        ''' BackgroundStyle and UseThemes are stored and never used for painting, so the box always
        ''' looks like a plain WinForms GroupBox; in Janus these settings change how the group box
        ''' is drawn.
        ''' </summary>
        Public Property BackgroundStyle As BackgroundStyle
        Public Property UseThemes As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
