' Stand-in for the Janus command bar components (namespace Janus.Windows.UI.CommandBars):
' UICommandManager, UICommandBar, UIRebar and UIContextMenu on WinForms strips. When the manager's
' initialisation ends it builds each of its bars - a MenuStrip for a menu bar, a ToolStrip for a
' toolbar - from the bar's commands, places a bar that sits in no rebar into the rebar of its
' DockStyle, and puts that rebar into ContainerControl. A rebar stacks its visible bars in rows by
' RowIndex and takes the height (or width) of its rows. A click on a command raises CommandClick
' with the registered command; opening a drop-down raises the command's Popup first.
Namespace Janus.Windows.UI.CommandBars

    Public Enum CommandBarType
        CommandBar = 0
        Menu = 1
        MenuBar = 2
    End Enum

    Public Enum BarsDockStyle
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    Public Class UICommandBarCollection
        Inherits System.Collections.ObjectModel.Collection(Of UICommandBar)

        Public Sub AddRange(ByVal bars() As UICommandBar)
            For Each bar As UICommandBar In bars
                Add(bar)
            Next
        End Sub
    End Class

    Public Class UIContextMenuCollection
        Inherits System.Collections.ObjectModel.Collection(Of UIContextMenu)

        Public Sub AddRange(ByVal menus() As UIContextMenu)
            For Each menu As UIContextMenu In menus
                Add(menu)
            Next
        End Sub
    End Class

    Public Class UICommandManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _commandBars As New UICommandBarCollection
        Private ReadOnly _commands As New UICommandCollection
        Private ReadOnly _contextMenus As New UIContextMenuCollection
        Private _initializing As Boolean
        Private _built As Boolean

        Public Event CommandClick As EventHandler(Of CommandEventArgs)

        ''' <summary>
        ''' AllowClose through Id are only stored and nothing in this stub reads them. Bars here
        ''' offer no closing, customizing or merging and always draw with the plain WinForms strip
        ''' renderer. In Janus these settings change the bars' look and what the user may do with
        ''' them.
        ''' </summary>
        Public Property AllowClose As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowCustomize As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowMerge As Boolean = True
        Public Property AlwaysShowFullMenus As Boolean
        Public Property LockCommandBars As Boolean
        Public Property ShowAddRemoveButton As InheritableBoolean = InheritableBoolean.Default
        Public Property ShowCustomizeButton As InheritableBoolean = InheritableBoolean.Default
        Public Property UseThemes As Boolean = True
        Public Property VisualStyle As VisualStyle = VisualStyle.Standard
        Public Property Id As Guid
        Public Property ImageList As ImageList
        Public Property TopRebar As UIRebar
        Public Property BottomRebar As UIRebar
        Public Property LeftRebar As UIRebar
        Public Property RightRebar As UIRebar
        Public Property ContainerControl As System.Windows.Forms.Control

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property CommandBars() As UICommandBarCollection
            Get
                Return _commandBars
            End Get
        End Property

        Public ReadOnly Property Commands() As UICommandCollection
            Get
                Return _commands
            End Get
        End Property

        Public ReadOnly Property ContextMenus() As UIContextMenuCollection
            Get
                Return _contextMenus
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _initializing = False
            BuildBars()
        End Sub

        Friend ReadOnly Property IsBuilt() As Boolean
            Get
                Return _built
            End Get
        End Property

        ' The registered command an instance stands for (the instance itself when none has its key).
        Friend Function Resolve(ByVal instance As UICommand) As UICommand
            Dim command As UICommand = If(instance.Key = "", Nothing, _commands(instance.Key))
            Return If(command, instance)
        End Function

        Friend Function GetImage(ByVal index As Integer) As Image
            If ImageList Is Nothing OrElse index < 0 OrElse index >= ImageList.Images.Count Then Return Nothing
            Return ImageList.Images(index)
        End Function

        Friend Sub OnCommandClick(ByVal command As UICommand)
            RaiseEvent CommandClick(Me, New CommandEventArgs(command))
        End Sub

        Private Sub BuildBars()
            _built = True
            For Each bar As UICommandBar In _commandBars
                If bar.CommandManager Is Nothing Then bar.CommandManager = Me
                If bar.Parent Is Nothing Then
                    Dim rebar As UIRebar = RebarOf(bar.DockStyle)
                    If rebar IsNot Nothing Then
                        If Not rebar.CommandBars.Contains(bar) Then rebar.CommandBars.Add(bar)
                        rebar.Controls.Add(bar)
                    End If
                End If
                bar.Build()
            Next
            For Each rebar As UIRebar In New UIRebar() {TopRebar, BottomRebar, LeftRebar, RightRebar}
                If rebar Is Nothing Then Continue For
                If rebar.Parent Is Nothing AndAlso rebar.Controls.Count > 0 AndAlso ContainerControl IsNot Nothing Then
                    ContainerControl.Controls.Add(rebar)
                End If
                rebar.PerformLayout()
            Next
        End Sub

        Private Function RebarOf(ByVal style As BarsDockStyle) As UIRebar
            Select Case style
                Case BarsDockStyle.Bottom : Return BottomRebar
                Case BarsDockStyle.Left : Return LeftRebar
                Case BarsDockStyle.Right : Return RightRebar
                Case Else : Return TopRebar
            End Select
        End Function
    End Class

    ' A command bar: a menu bar (MenuStrip) or a toolbar (ToolStrip) filling this control.
    Public Class UICommandBar
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _commands As New UICommandCollection
        Private ReadOnly _items As New List(Of CommandItem)
        Private _strip As ToolStrip
        Private _visible As Boolean = True

        Public Property CommandManager As UICommandManager
        Public Property Key As String = ""
        Public Property RowIndex As Integer
        Public Property CommandBarType As CommandBarType = CommandBarType.CommandBar
        Public Property AllowClose As InheritableBoolean = InheritableBoolean.Default
        Public Property DockStyle As BarsDockStyle = BarsDockStyle.Top
        ''' <summary>
        ''' FloatingLocation and FloatingSize are only stored. A bar in this stub always sits in a
        ''' rebar and never floats, unlike a Janus command bar.
        ''' </summary>
        Public Property FloatingLocation As Point
        Public Property FloatingSize As Size

        Public ReadOnly Property Commands() As UICommandCollection
            Get
                Return _commands
            End Get
        End Property

        ' The bar's own wish to be shown; the rebar lays out only the bars that want to be.
        Public Shadows Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                MyBase.Visible = value AndAlso HasItems
                If Parent IsNot Nothing Then Parent.PerformLayout()
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            If _strip Is Nothing AndAlso CommandManager IsNot Nothing AndAlso CommandManager.IsBuilt Then
                Build()
                If Parent IsNot Nothing Then Parent.PerformLayout()
            End If
        End Sub

        ' Whether any item of the strip is to be shown.
        Friend ReadOnly Property HasItems() As Boolean
            Get
                If _strip Is Nothing Then Return False
                For Each item As ToolStripItem In _strip.Items
                    If item.Available Then Return True
                Next
                Return False
            End Get
        End Property

        ' An item came or went: the bar shows only with items, and the rebar lays it out again.
        Friend Sub ItemsChanged()
            MyBase.Visible = _visible AndAlso HasItems
            If Parent IsNot Nothing Then Parent.PerformLayout()
        End Sub

        Friend ReadOnly Property Vertical() As Boolean
            Get
                Return DockStyle = BarsDockStyle.Left OrElse DockStyle = BarsDockStyle.Right
            End Get
        End Property

        Friend Function BarSize() As Size
            If _strip Is Nothing Then Return Size.Empty
            Return _strip.GetPreferredSize(Size.Empty)
        End Function

        ' (Re)creates the strip and its items from Commands.
        Friend Sub Build()
            For Each item As CommandItem In _items
                item.Detach()
            Next
            _items.Clear()
            If _strip IsNot Nothing Then
                Controls.Remove(_strip)
                _strip.Dispose()
            End If

            Dim isMenu As Boolean = CommandBarType <> CommandBarType.CommandBar
            _strip = If(isMenu, New MenuStrip, New ToolStrip)
            ' With the grip always hidden, the user cannot drag a bar to another row or position,
            ' as a Janus bar's grip allows.
            _strip.GripStyle = ToolStripGripStyle.Hidden
            _strip.Dock = System.Windows.Forms.DockStyle.Fill
            If Vertical Then _strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            If CommandManager IsNot Nothing AndAlso CommandManager.ImageList IsNot Nothing Then
                _strip.ImageScalingSize = CommandManager.ImageList.ImageSize
            End If
            For Each command As UICommand In _commands
                Dim item As New CommandItem(CommandManager, command, isMenu, isMenu, 0)
                If item.Item IsNot Nothing Then
                    _items.Add(item)
                    _strip.Items.Add(item.Item)
                End If
            Next
            Controls.Add(_strip)
            MyBase.Visible = _visible AndAlso HasItems
        End Sub
    End Class

    ' The band along one side of the container that holds command bars in rows.
    Public Class UIRebar
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _commandBars As New UICommandBarCollection
        Private _arranging As Boolean

        Public Property CommandManager As UICommandManager

        Public ReadOnly Property CommandBars() As UICommandBarCollection
            Get
                Return _commandBars
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _arranging Then Return
            _arranging = True
            Try
                Arrange()
            Finally
                _arranging = False
            End Try
        End Sub

        ' Rows by RowIndex; in a row the bars stand side by side and the last one takes the rest.
        Private Sub Arrange()
            Dim vertical As Boolean = Dock = System.Windows.Forms.DockStyle.Left OrElse Dock = System.Windows.Forms.DockStyle.Right
            Dim bars As New List(Of UICommandBar)
            For Each child As System.Windows.Forms.Control In Controls
                Dim bar As UICommandBar = TryCast(child, UICommandBar)
                If bar IsNot Nothing AndAlso bar.Visible AndAlso bar.HasItems Then bars.Add(bar)
            Next
            Dim rows As New SortedDictionary(Of Integer, List(Of UICommandBar))
            For Each bar As UICommandBar In bars
                If Not rows.ContainsKey(bar.RowIndex) Then rows(bar.RowIndex) = New List(Of UICommandBar)
                rows(bar.RowIndex).Add(bar)
            Next

            Dim across As Integer = If(vertical, Height, Width)
            Dim offset As Integer = 0
            For Each row As List(Of UICommandBar) In rows.Values
                row.Sort(Function(a, b) _commandBars.IndexOf(a).CompareTo(_commandBars.IndexOf(b)))
                Dim thickness As Integer = 0
                For Each bar As UICommandBar In row
                    Dim preferred As Size = bar.BarSize()
                    thickness = Math.Max(thickness, If(vertical, preferred.Width, preferred.Height))
                Next
                Dim position As Integer = 0
                For i As Integer = 0 To row.Count - 1
                    Dim preferred As Size = row(i).BarSize()
                    Dim length As Integer = If(vertical, preferred.Height, preferred.Width)
                    If i = row.Count - 1 Then length = Math.Max(length, across - position)
                    If vertical Then
                        row(i).SetBounds(offset, position, thickness, length)
                    Else
                        row(i).SetBounds(position, offset, length, thickness)
                    End If
                    position += length
                Next
                offset += thickness
            Next

            If vertical Then
                If Width <> offset Then Width = offset
            ElseIf Height <> offset Then
                Height = offset
            End If
        End Sub
    End Class

    ' A context menu of commands, shown at the mouse position.
    Public Class UIContextMenu
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _commands As New UICommandCollection
        Private ReadOnly _items As New List(Of CommandItem)
        Private _menu As ContextMenuStrip

        Public Property CommandManager As UICommandManager
        Public Property Key As String = ""

        Public ReadOnly Property Commands() As UICommandCollection
            Get
                Return _commands
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub Show()
            If _menu Is Nothing Then
                _menu = New ContextMenuStrip
                If CommandManager IsNot Nothing AndAlso CommandManager.ImageList IsNot Nothing Then
                    _menu.ImageScalingSize = CommandManager.ImageList.ImageSize
                End If
                For Each command As UICommand In _commands
                    Dim item As New CommandItem(CommandManager, command, True, False, 0)
                    If item.Item IsNot Nothing Then
                        _items.Add(item)
                        _menu.Items.Add(item.Item)
                    End If
                Next
            End If
            CommandItem.HideSpareSeparators(_menu.Items)
            _menu.Show(Cursor.Position)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each item As CommandItem In _items
                    item.Detach()
                Next
                _items.Clear()
                If _menu IsNot Nothing Then _menu.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
