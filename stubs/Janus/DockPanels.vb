' Stand-in for the Janus docking panels (namespace Janus.Windows.UI.Dock): UIPanelManager,
' UIPanel and UIPanelInnerContainer. The manager docks each of its panels in ContainerControl by
' the panel info the designer records (side and size), side panels first in the recorded order and
' Fill panels last; panels are always docked here (floating info is accepted and not used). A
' panel shows a caption with its Text and, when allowed, a close button that closes it.
Namespace Janus.Windows.UI.Dock

    Public Enum PanelDockStyle
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
        Fill = 4
    End Enum

    Public Enum PanelVisualStyle
        Standard = 0
        Office2003 = 1
        VS2005 = 2
    End Enum

    ' The settings a panel uses where its own value is Default.
    Public Class PanelSettings
        ''' <summary>
        ''' AutoHideButtonVisible is never read, and no auto-hide button exists in this stub, unlike
        ''' Janus panels, which can be set to auto-hide; only the other two settings reach
        ''' UIPanel.UpdateCaption.
        ''' </summary>
        Public Property AutoHideButtonVisible As Boolean = True
        Public Property CloseButtonVisible As Boolean = True
        Public Property UseActiveCaptionStyle As Boolean = True
    End Class

    Public Class UIPanelCollection
        Inherits System.Collections.ObjectModel.Collection(Of UIPanel)
    End Class

    Public Class UIPanelManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private Structure DockInfo
            Public Id As Guid
            Public Style As PanelDockStyle
            Public Size As Size
            Public Visible As Boolean
        End Structure

        Private ReadOnly _panels As New UIPanelCollection
        Private ReadOnly _settings As New PanelSettings
        Private ReadOnly _dockInfo As New List(Of DockInfo)
        Private _initializing As Boolean
        Private _readingInfo As Boolean

        ''' <summary>
        ''' AllowPanelDrag and AllowPanelDrop are stored and read nowhere in this stub, so panels
        ''' cannot be dragged to another side at run time as they can with the Janus panel manager.
        ''' </summary>
        Public Property AllowPanelDrag As Boolean = True
        Public Property AllowPanelDrop As Boolean = True
        Public Property ContainerControl As System.Windows.Forms.Control
        ''' <summary>
        ''' VisualStyle and UseThemes change nothing in this stub: caption colors come only from
        ''' UIPanel.UpdateCaption's system colors, whereas Janus draws its panels in the chosen
        ''' style.
        ''' </summary>
        Public Property VisualStyle As PanelVisualStyle = PanelVisualStyle.Standard
        Public Property UseThemes As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Panels() As UIPanelCollection
            Get
                Return _panels
            End Get
        End Property

        Public ReadOnly Property DefaultPanelSettings() As PanelSettings
            Get
                Return _settings
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            _initializing = False
            ApplyLayout()
        End Sub

        Public Sub BeginPanelInfo()
            _readingInfo = True
            _dockInfo.Clear()
        End Sub

        Public Sub AddDockPanelInfo(ByVal id As Guid, ByVal style As PanelDockStyle, ByVal size As Size, ByVal visible As Boolean)
            _dockInfo.Add(New DockInfo With {.Id = id, .Style = style, .Size = size, .Visible = visible})
        End Sub

        ''' <summary>
        ''' The empty body drops the location, size and visibility, so a panel recorded only as
        ''' floating gets no entry in the dock info and is never added to ContainerControl; Janus
        ''' would show such a panel in a floating window.
        ''' </summary>
        Public Sub AddFloatingPanelInfo(ByVal id As Guid, ByVal location As Point, ByVal size As Size, ByVal visible As Boolean)
        End Sub

        Public Sub EndPanelInfo()
            _readingInfo = False
            If Not _initializing Then ApplyLayout()
        End Sub

        ' Docks the panels: each BringToFront puts a panel after the ones before it in docking order.
        Private Sub ApplyLayout()
            Dim ordered As New List(Of DockInfo)
            For Each info As DockInfo In _dockInfo
                If info.Style <> PanelDockStyle.Fill Then ordered.Add(info)
            Next
            For Each info As DockInfo In _dockInfo
                If info.Style = PanelDockStyle.Fill Then ordered.Add(info)
            Next

            For Each info As DockInfo In ordered
                Dim panel As UIPanel = Nothing
                For Each candidate As UIPanel In _panels
                    If candidate.Id = info.Id Then panel = candidate
                Next
                If panel Is Nothing Then Continue For

                panel.Manager = Me
                Select Case info.Style
                    Case PanelDockStyle.Left : panel.Dock = DockStyle.Left : panel.Width = info.Size.Width
                    Case PanelDockStyle.Right : panel.Dock = DockStyle.Right : panel.Width = info.Size.Width
                    Case PanelDockStyle.Top : panel.Dock = DockStyle.Top : panel.Height = info.Size.Height
                    Case PanelDockStyle.Bottom : panel.Dock = DockStyle.Bottom : panel.Height = info.Size.Height
                    Case Else : panel.Dock = DockStyle.Fill
                End Select
                If Not info.Visible Then panel.Closed = True
                If panel.Parent Is Nothing AndAlso ContainerControl IsNot Nothing Then ContainerControl.Controls.Add(panel)
                panel.BringToFront()
                panel.UpdateCaption()
            Next
        End Sub
    End Class

    ' A docked panel: a caption bar on top and the InnerContainer filling the rest.
    Public Class UIPanel
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _caption As New Panel
        Private ReadOnly _captionText As New Label
        Private ReadOnly _closeButton As New Label
        Private _innerContainer As UIPanelInnerContainer
        Private _captionVisible As InheritableBoolean = InheritableBoolean.Default
        Private _closeButtonVisible As InheritableBoolean = InheritableBoolean.Default
        Private _useActiveCaptionStyle As InheritableBoolean = InheritableBoolean.Default
        Private _closed As Boolean

        Public Property Id As Guid

        Public Sub New()
            _caption.Dock = DockStyle.Top
            _caption.Height = 20
            _captionText.Dock = DockStyle.Fill
            _captionText.TextAlign = ContentAlignment.MiddleLeft
            _closeButton.Text = "x"
            _closeButton.TextAlign = ContentAlignment.MiddleCenter
            _closeButton.Dock = DockStyle.Right
            _closeButton.Width = 20
            AddHandler _closeButton.Click, AddressOf OnCloseButtonClick
            _caption.Controls.Add(_captionText)
            _caption.Controls.Add(_closeButton)
            Controls.Add(_caption)
            UpdateCaption()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            UpdateCaption()
        End Sub

        Friend Property Manager As UIPanelManager

        Public Property InnerContainer() As UIPanelInnerContainer
            Get
                Return _innerContainer
            End Get
            Set(ByVal value As UIPanelInnerContainer)
                If _innerContainer IsNot Nothing Then Controls.Remove(_innerContainer)
                _innerContainer = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Controls.Add(value)
                    value.BringToFront()
                End If
            End Set
        End Property

        Public Property CaptionVisible() As InheritableBoolean
            Get
                Return _captionVisible
            End Get
            Set(ByVal value As InheritableBoolean)
                _captionVisible = value
                UpdateCaption()
            End Set
        End Property

        Public Property CloseButtonVisible() As InheritableBoolean
            Get
                Return _closeButtonVisible
            End Get
            Set(ByVal value As InheritableBoolean)
                _closeButtonVisible = value
                UpdateCaption()
            End Set
        End Property

        Public Property UseActiveCaptionStyle() As InheritableBoolean
            Get
                Return _useActiveCaptionStyle
            End Get
            Set(ByVal value As InheritableBoolean)
                _useActiveCaptionStyle = value
                UpdateCaption()
            End Set
        End Property

        ' A closed panel is hidden; showing it again (Visible = True) opens it.
        Public Property Closed() As Boolean
            Get
                Return _closed
            End Get
            Set(ByVal value As Boolean)
                _closed = value
                Visible = Not value
            End Set
        End Property

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Visible Then _closed = False
            MyBase.OnVisibleChanged(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            _captionText.Text = Text
            MyBase.OnTextChanged(e)
        End Sub

        Friend Sub UpdateCaption()
            Dim settings As PanelSettings = If(Manager Is Nothing, New PanelSettings, Manager.DefaultPanelSettings)
            _caption.Visible = _captionVisible <> InheritableBoolean.False
            _closeButton.Visible = Resolve(_closeButtonVisible, settings.CloseButtonVisible)
            If Resolve(_useActiveCaptionStyle, settings.UseActiveCaptionStyle) Then
                _caption.BackColor = SystemColors.ActiveCaption
                _captionText.ForeColor = SystemColors.ActiveCaptionText
            Else
                _caption.BackColor = SystemColors.ControlDark
                _captionText.ForeColor = SystemColors.ControlLightLight
            End If
            _closeButton.ForeColor = _captionText.ForeColor
        End Sub

        Private Shared Function Resolve(ByVal value As InheritableBoolean, ByVal inherited As Boolean) As Boolean
            If value = InheritableBoolean.Default Then Return inherited
            Return value = InheritableBoolean.True
        End Function

        Private Sub OnCloseButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            Closed = True
        End Sub
    End Class

    Public Class UIPanelInnerContainer
        Inherits Panel
    End Class

End Namespace
