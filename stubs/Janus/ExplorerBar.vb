' Stand-in for the Janus explorer bar (namespace Janus.Windows.ExplorerBar): a scrolling column of
' groups, each a caption (a click expands or collapses an expandable group) over either its
' container control, ContainerHeight high, or its items as links; a click on an item raises
' ItemClick. The format styles give the background (with its gradient), the group captions and
' the underline of an item under the mouse.
Namespace Janus.Windows.ExplorerBar

    Public Enum ThemedArea
        [Default] = 0
        ChildrenArea = 1
    End Enum

    Public Enum TriState
        Empty = 0
        [False] = 1
        [True] = 2
    End Enum

    Public Enum BackgroundGradientMode
        None = 0
        Vertical = 1
        WindowsXP = 2
    End Enum

    Public Class FormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property BackColorGradient As Color = Color.Empty
        Public Property BackgroundGradientMode As BackgroundGradientMode = BackgroundGradientMode.None
        Public Property ForeColor As Color = Color.Empty
        Public Property FontUnderline As TriState = TriState.Empty
    End Class

    Public Class ExplorerBarItem
        Public Property Key As String = ""
        Public Property Text As String = ""
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Private ReadOnly _item As ExplorerBarItem

        Public Sub New(ByVal item As ExplorerBarItem)
            _item = item
        End Sub

        Public ReadOnly Property Item() As ExplorerBarItem
            Get
                Return _item
            End Get
        End Property
    End Class

    Public Class ExplorerBarItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of ExplorerBarItem)

        Public Sub AddRange(ByVal items() As ExplorerBarItem)
            For Each item As ExplorerBarItem In items
                Add(item)
            Next
        End Sub
    End Class

    Public Class ExplorerBarGroup
        Private ReadOnly _items As New ExplorerBarItemCollection
        Private _expanded As Boolean = True
        Friend Owner As ExplorerBar

        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property Container As Boolean
        Public Property ContainerControl As ExplorerBarContainerControl
        Public Property ContainerHeight As Integer = 100
        Public Property SpecialGroup As Boolean
        Public Property Expandable As Boolean = True

        Public ReadOnly Property Items() As ExplorerBarItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Property Expanded() As Boolean
            Get
                Return _expanded
            End Get
            Set(ByVal value As Boolean)
                _expanded = value
                If Owner IsNot Nothing Then Owner.PerformLayout()
            End Set
        End Property
    End Class

    Public Class ExplorerBarGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of ExplorerBarGroup)

        Private ReadOnly _owner As ExplorerBar

        Friend Sub New(ByVal owner As ExplorerBar)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal groups() As ExplorerBarGroup)
            For Each group As ExplorerBarGroup In groups
                Add(group)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ExplorerBarGroup)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.Rebuild()
        End Sub
    End Class

    Public Class ExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class ExplorerBar
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Private Const GroupMargin As Integer = 8
        Private Const CaptionHeight As Integer = 22
        Private Const ItemHeight As Integer = 20

        Private ReadOnly _groups As ExplorerBarGroupCollection
        Private ReadOnly _captions As New Dictionary(Of ExplorerBarGroup, Label)
        Private ReadOnly _links As New Dictionary(Of ExplorerBarItem, LinkLabel)
        Private _initializing As Boolean

        Public Event ItemClick As EventHandler(Of ItemEventArgs)

        Public Property BackgroundFormatStyle As New FormatStyle
        Public Property GroupsFormatStyle As New FormatStyle
        Public Property HoverItemFormatStyle As New FormatStyle
        ''' <summary>
        ''' ThemedAreas is stored but never read, so it changes nothing in the drawing. In the
        ''' explorer bar, it picks which areas are drawn with the system visual theme.
        ''' </summary>
        Public Property ThemedAreas As ThemedArea = ThemedArea.Default

        Public Sub New()
            _groups = New ExplorerBarGroupCollection(Me)
            AutoScroll = True
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property Groups() As ExplorerBarGroupCollection
            Get
                Return _groups
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub

        ' Makes the caption and link controls of the groups anew.
        Friend Sub Rebuild()
            If _initializing Then Return
            For Each caption As Label In _captions.Values
                Controls.Remove(caption)
                caption.Dispose()
            Next
            For Each link As LinkLabel In _links.Values
                Controls.Remove(link)
                link.Dispose()
            Next
            _captions.Clear()
            _links.Clear()

            For Each group As ExplorerBarGroup In _groups
                Dim caption As New Label With {.AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft, .Tag = group}
                caption.Font = New Font(Font, FontStyle.Bold)
                If group.SpecialGroup Then
                    caption.BackColor = SystemColors.Highlight
                    caption.ForeColor = SystemColors.HighlightText
                Else
                    caption.BackColor = If(GroupsFormatStyle.BackColor.IsEmpty, SystemColors.InactiveCaption, GroupsFormatStyle.BackColor)
                    caption.ForeColor = If(GroupsFormatStyle.ForeColor.IsEmpty, SystemColors.InactiveCaptionText, GroupsFormatStyle.ForeColor)
                End If
                AddHandler caption.Click, AddressOf OnCaptionClick
                _captions(group) = caption
                Controls.Add(caption)

                If Not group.Container Then
                    For Each item As ExplorerBarItem In group.Items
                        Dim link As New LinkLabel With {.AutoSize = False, .Text = item.Text, .Tag = item, .BackColor = Color.Transparent}
                        ' Of the hover style, only FontUnderline = True has an effect here, by
                        ' underlining the item under the mouse. Its colors are ignored, whereas
                        ' the explorer bar draws a hovered item in those colors.
                        link.LinkBehavior = If(HoverItemFormatStyle.FontUnderline = TriState.True, LinkBehavior.HoverUnderline, LinkBehavior.NeverUnderline)
                        AddHandler link.LinkClicked, AddressOf OnLinkClicked
                        _links(item) = link
                        Controls.Add(link)
                    Next
                End If
            Next
            PerformLayout()
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _initializing Then Return
            Dim width As Integer = Math.Max(0, ClientSize.Width - 2 * GroupMargin)
            Dim y As Integer = GroupMargin + AutoScrollPosition.Y
            Dim x As Integer = GroupMargin + AutoScrollPosition.X
            For Each group As ExplorerBarGroup In _groups
                Dim caption As Label = Nothing
                If Not _captions.TryGetValue(group, caption) Then Continue For
                caption.Text = If(group.Expandable, If(group.Expanded, "- ", "+ "), "") & group.Text
                caption.SetBounds(x, y, width, CaptionHeight)
                y += CaptionHeight

                If group.Container Then
                    If group.ContainerControl IsNot Nothing Then
                        group.ContainerControl.Visible = group.Expanded
                        If group.Expanded Then
                            group.ContainerControl.SetBounds(x, y, width, group.ContainerHeight)
                            y += group.ContainerHeight
                        End If
                    End If
                Else
                    For Each item As ExplorerBarItem In group.Items
                        Dim link As LinkLabel = Nothing
                        If Not _links.TryGetValue(item, link) Then Continue For
                        link.Text = item.Text
                        link.Visible = group.Expanded
                        If group.Expanded Then
                            link.SetBounds(x + 8, y + 2, Math.Max(0, width - 8), ItemHeight)
                            y += ItemHeight
                        End If
                    Next
                    If group.Expanded Then y += 4
                End If
                y += GroupMargin
            Next
            AutoScrollMinSize = New Size(0, y - AutoScrollPosition.Y)
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim style As FormatStyle = BackgroundFormatStyle
            Dim top As Color = If(style.BackColor.IsEmpty, BackColor, style.BackColor)
            If style.BackgroundGradientMode <> BackgroundGradientMode.None AndAlso Not style.BackColorGradient.IsEmpty AndAlso ClientSize.Height > 0 Then
                Using brush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, top, style.BackColorGradient, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(brush, ClientRectangle)
                End Using
            Else
                Using brush As New SolidBrush(top)
                    e.Graphics.FillRectangle(brush, ClientRectangle)
                End Using
            End If
        End Sub

        Private Sub OnCaptionClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim group As ExplorerBarGroup = CType(CType(sender, Label).Tag, ExplorerBarGroup)
            If group.Expandable Then group.Expanded = Not group.Expanded
        End Sub

        Private Sub OnLinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
            RaiseEvent ItemClick(Me, New ItemEventArgs(CType(CType(sender, LinkLabel).Tag, ExplorerBarItem)))
        End Sub
    End Class

End Namespace
