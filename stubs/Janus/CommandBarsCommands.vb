' Stand-in for the commands of the Janus command bars (namespace Janus.Windows.UI.CommandBars):
' UICommand, its collection, CommandEventArgs and the command enumerations. A command placed on a
' bar, menu or context menu is an instance that names, by Key, the command registered with the
' UICommandManager; the shown item takes each setting the instance leaves unset (Default, empty,
' -1) from the registered command, and follows every later change of either one.
Namespace Janus.Windows.UI.CommandBars

    Public Enum CommandType
        Command = 0
        Separator = 1
        ToggleButton = 2
        CheckBox = 3
        Control = 4
        ControlContainer = 5
        [Static] = 6
    End Enum

    Public Enum CommandStyle
        [Default] = 0
        Text = 1
        Image = 2
        ImageAndText = 3
    End Enum

    Public Enum CommandMergeType
        [Default] = 0
        Add = 1
    End Enum

    Public Class CommandEventArgs
        Inherits EventArgs

        Private ReadOnly _command As UICommand

        Public Sub New(ByVal command As UICommand)
            _command = command
        End Sub

        Public ReadOnly Property Command() As UICommand
            Get
                Return _command
            End Get
        End Property
    End Class

    Public Class UICommand
        Inherits System.ComponentModel.Component

        Private _key As String = ""
        Private _text As String = ""
        Private _enabled As InheritableBoolean = InheritableBoolean.Default
        Private _checked As InheritableBoolean = InheritableBoolean.Default
        Private _visible As InheritableBoolean = InheritableBoolean.Default
        Private _imageIndex As Integer = -1
        Private _shortcut As Shortcut = Shortcut.None
        Private _commandType As CommandType = CommandType.Command
        Private _commandStyle As CommandStyle = CommandStyle.Default
        Private _control As System.Windows.Forms.Control
        Private _controlWidth As Integer
        Private ReadOnly _commands As New UICommandCollection
        Friend ReadOnly Items As New List(Of CommandItem)

        ' Raised before the drop-down of a command with sub-commands opens.
        Public Event Popup As EventHandler(Of CommandEventArgs)

        Public Property Name As String = ""
        Public Property MergeType As CommandMergeType = CommandMergeType.Default
        Public Property IsEditableControl As InheritableBoolean = InheritableBoolean.Default

        Public Sub New()
        End Sub

        Public Sub New(ByVal key As String)
            _key = key
        End Sub

        Public Property Key() As String
            Get
                Return _key
            End Get
            Set(ByVal value As String)
                _key = If(value, "")
            End Set
        End Property

        Public Property Text() As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Enabled() As InheritableBoolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As InheritableBoolean)
                _enabled = value
                Changed()
            End Set
        End Property

        Public Property Checked() As InheritableBoolean
            Get
                Return _checked
            End Get
            Set(ByVal value As InheritableBoolean)
                _checked = value
                Changed()
            End Set
        End Property

        Public Property Visible() As InheritableBoolean
            Get
                Return _visible
            End Get
            Set(ByVal value As InheritableBoolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property ImageIndex() As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value
                Changed()
            End Set
        End Property

        Public Property Shortcut() As Shortcut
            Get
                Return _shortcut
            End Get
            Set(ByVal value As Shortcut)
                _shortcut = value
                Changed()
            End Set
        End Property

        Public Property CommandType() As CommandType
            Get
                Return _commandType
            End Get
            Set(ByVal value As CommandType)
                _commandType = value
                Changed()
            End Set
        End Property

        Public Property CommandStyle() As CommandStyle
            Get
                Return _commandStyle
            End Get
            Set(ByVal value As CommandStyle)
                _commandStyle = value
                Changed()
            End Set
        End Property

        ' The control shown in place of a button for CommandType Control / ControlContainer.
        Public Property Control() As System.Windows.Forms.Control
            Get
                Return _control
            End Get
            Set(ByVal value As System.Windows.Forms.Control)
                _control = value
                Changed()
            End Set
        End Property

        Public Property ControlWidth() As Integer
            Get
                Return _controlWidth
            End Get
            Set(ByVal value As Integer)
                _controlWidth = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property Commands() As UICommandCollection
            Get
                Return _commands
            End Get
        End Property

        Friend Sub OnPopup()
            RaiseEvent Popup(Me, New CommandEventArgs(Me))
        End Sub

        Private Sub Changed()
            For Each item As CommandItem In Items.ToArray()
                item.Refresh()
            Next
        End Sub
    End Class

    Public Class UICommandCollection
        Inherits System.Collections.ObjectModel.Collection(Of UICommand)

        Public Sub AddRange(ByVal commands() As UICommand)
            For Each command As UICommand In commands
                Add(command)
            Next
        End Sub

        ' The first command with this key, or Nothing.
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UICommand
            Get
                For Each command As UICommand In Me
                    If command.Key = key Then Return command
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ' One shown ToolStripItem for one command instance: builds the item (with its drop-down for a
    ' command that has sub-commands), keeps it in step with the instance and the registered command
    ' and reports clicks to the manager. A control command hosts its Control; until it has one it
    ' holds a hidden empty place, and a Control set later takes that place in the strip.
    Friend Class CommandItem
        Public ReadOnly Instance As UICommand
        Public ReadOnly Command As UICommand
        Private _item As ToolStripItem
        Private _hosted As System.Windows.Forms.Control
        Private ReadOnly _manager As UICommandManager
        Private ReadOnly _shortcuts As Boolean
        Private ReadOnly _children As New List(Of CommandItem)

        ' asMenuItem: the item is a menu entry (menu bar, drop-down, context menu) rather than a
        ' toolbar button; shortcuts: the item takes the command's Shortcut as its key (main menu
        ' only, so a key never fires twice), elsewhere the shortcut is only displayed.
        Public Sub New(ByVal manager As UICommandManager, ByVal instance As UICommand, ByVal asMenuItem As Boolean, ByVal shortcuts As Boolean, ByVal depth As Integer)
            _manager = manager
            _shortcuts = shortcuts
            Me.Instance = instance
            Command = If(manager Is Nothing, instance, manager.Resolve(instance))
            Dim subCommands As UICommandCollection = If(instance.Commands.Count > 0, instance.Commands, Command.Commands)

            Select Case EffectiveType
                Case CommandType.Separator
                    Item = New ToolStripSeparator
                Case CommandType.Static
                    Item = New ToolStripLabel
                Case CommandType.Control, CommandType.ControlContainer
                    _hosted = If(instance.Control, Command.Control)
                    Item = NewHost()
                Case Else
                    If subCommands.Count > 0 AndAlso depth < 16 Then
                        Dim dropDownItem As ToolStripDropDownItem = If(asMenuItem, CType(New ToolStripMenuItem, ToolStripDropDownItem), New ToolStripDropDownButton)
                        For Each child As UICommand In subCommands
                            Dim childItem As New CommandItem(manager, child, True, shortcuts AndAlso asMenuItem, depth + 1)
                            If childItem.Item IsNot Nothing Then
                                _children.Add(childItem)
                                dropDownItem.DropDownItems.Add(childItem.Item)
                            End If
                        Next
                        AddHandler dropDownItem.DropDownOpening, AddressOf OnDropDownOpening
                        Item = dropDownItem
                    Else
                        Item = If(asMenuItem, CType(New ToolStripMenuItem, ToolStripItem), New ToolStripButton)
                        AddHandler Item.Click, AddressOf OnClick
                    End If
            End Select

            Item.Name = Command.Key
            Instance.Items.Add(Me)
            If Command IsNot Instance Then Command.Items.Add(Me)
            Refresh()
        End Sub

        Public Property Item() As ToolStripItem
            Get
                Return _item
            End Get
            Private Set(ByVal value As ToolStripItem)
                _item = value
            End Set
        End Property

        ' The host of the control, or of an empty control while there is none.
        Private Function NewHost() As ToolStripControlHost
            Return New ToolStripControlHost(If(_hosted, New System.Windows.Forms.Control))
        End Function

        Public ReadOnly Property EffectiveType() As CommandType
            Get
                Return If(Instance.CommandType <> CommandType.Command, Instance.CommandType, Command.CommandType)
            End Get
        End Property

        Public ReadOnly Property IsChecked() As Boolean
            Get
                Dim value As InheritableBoolean = If(Instance.Checked <> InheritableBoolean.Default, Instance.Checked, Command.Checked)
                Return value = InheritableBoolean.True
            End Get
        End Property

        ' Unhooks this item and its drop-down items from their commands.
        Public Sub Detach()
            Instance.Items.Remove(Me)
            Command.Items.Remove(Me)
            For Each child As CommandItem In _children
                child.Detach()
            Next
        End Sub

        Public Sub Refresh()
            Dim text As String = If(Instance.Text <> "", Instance.Text, Command.Text)
            Dim imageIndex As Integer = If(Instance.ImageIndex >= 0, Instance.ImageIndex, Command.ImageIndex)
            Dim style As CommandStyle = If(Instance.CommandStyle <> CommandStyle.Default, Instance.CommandStyle, Command.CommandStyle)
            Dim shortcut As Shortcut = If(Instance.Shortcut <> Shortcut.None, Instance.Shortcut, Command.Shortcut)
            Dim image As Image = If(_manager Is Nothing, Nothing, _manager.GetImage(imageIndex))

            Dim wasAvailable As Boolean = Item.Available
            Dim resized As Boolean = TypeOf Item Is ToolStripControlHost AndAlso RefreshHost()
            Item.Enabled = Instance.Enabled <> InheritableBoolean.False AndAlso Command.Enabled <> InheritableBoolean.False
            Item.Available = Instance.Visible <> InheritableBoolean.False AndAlso Command.Visible <> InheritableBoolean.False AndAlso
                (_hosted IsNot Nothing OrElse Not TypeOf Item Is ToolStripControlHost)
            ' A toolbar shows or hides itself and its rebar lays out again when an item comes, goes or
            ' changes its size.
            If (resized OrElse Item.Available <> wasAvailable) AndAlso Item.Owner IsNot Nothing AndAlso TypeOf Item.Owner.Parent Is UICommandBar Then
                CType(Item.Owner.Parent, UICommandBar).ItemsChanged()
            End If
            If TypeOf Item Is ToolStripSeparator OrElse TypeOf Item Is ToolStripControlHost Then Return

            Item.Text = text
            If TypeOf Item Is ToolStripLabel Then Return
            Item.Image = image

            If TypeOf Item Is ToolStripMenuItem Then
                Dim menuItem As ToolStripMenuItem = CType(Item, ToolStripMenuItem)
                menuItem.Checked = IsChecked
                If _shortcuts Then
                    menuItem.ShortcutKeys = CType(shortcut, Keys)
                ElseIf shortcut <> Shortcut.None Then
                    menuItem.ShortcutKeyDisplayString = New KeysConverter().ConvertToString(CType(shortcut, Keys))
                End If
            Else
                ' Toolbar button: the image alone when the style asks for it and there is one.
                Item.ToolTipText = text.Replace("&", "")
                If image IsNot Nothing AndAlso (style = CommandStyle.Image OrElse style = CommandStyle.Default) Then
                    Item.DisplayStyle = ToolStripItemDisplayStyle.Image
                ElseIf image IsNot Nothing AndAlso style = CommandStyle.ImageAndText Then
                    Item.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                Else
                    Item.DisplayStyle = ToolStripItemDisplayStyle.Text
                End If
                If TypeOf Item Is ToolStripButton Then CType(Item, ToolStripButton).Checked = IsChecked
            End If
        End Sub

        ' Puts a newly set control in place of the one hosted so far and sizes its host; True when
        ' either changed.
        Private Function RefreshHost() As Boolean
            Dim hosted As System.Windows.Forms.Control = If(Instance.Control, Command.Control)
            Dim changed As Boolean = hosted IsNot _hosted
            If changed Then
                Dim old As ToolStripItem = Item
                Dim oldWasEmpty As Boolean = _hosted Is Nothing
                _hosted = hosted
                Item = NewHost()
                Item.Name = old.Name
                Item.Available = old.Available
                If old.Owner IsNot Nothing Then
                    Dim items As ToolStripItemCollection = old.Owner.Items
                    Dim index As Integer = items.IndexOf(old)
                    items.Remove(old)
                    items.Insert(index, Item)
                End If
                ' An empty place goes with its empty control; a control hosted before stays undisposed.
                If oldWasEmpty Then old.Dispose()
            End If
            Dim width As Integer = If(Instance.ControlWidth > 0, Instance.ControlWidth, Command.ControlWidth)
            If width > 0 AndAlso _hosted IsNot Nothing AndAlso (Item.AutoSize OrElse Item.Width <> width) Then
                Item.AutoSize = False
                Item.Width = width
                changed = True
            End If
            Return changed
        End Function

        Private Sub OnDropDownOpening(ByVal sender As Object, ByVal e As EventArgs)
            Command.OnPopup()
            If Instance IsNot Command Then Instance.OnPopup()
            HideSpareSeparators(CType(Item, ToolStripDropDownItem).DropDownItems)
        End Sub

        ' With hidden commands around them, separators at either end or next to another are hidden.
        Friend Shared Sub HideSpareSeparators(ByVal items As ToolStripItemCollection)
            Dim last As ToolStripItem = Nothing
            For Each item As ToolStripItem In items
                If TypeOf item Is ToolStripSeparator Then
                    item.Available = last IsNot Nothing AndAlso Not TypeOf last Is ToolStripSeparator
                    If item.Available Then last = item
                ElseIf item.Available Then
                    last = item
                End If
            Next
            If TypeOf last Is ToolStripSeparator Then last.Available = False
        End Sub

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            If _manager Is Nothing Then Return
            ' A toggle or check command changes its state before the click is reported.
            Select Case EffectiveType
                Case CommandType.ToggleButton, CommandType.CheckBox
                    Dim newState As InheritableBoolean = If(IsChecked, InheritableBoolean.False, InheritableBoolean.True)
                    If Instance IsNot Command Then Instance.Checked = InheritableBoolean.Default
                    Command.Checked = newState
            End Select
            _manager.OnCommandClick(Command)
        End Sub
    End Class

End Namespace
