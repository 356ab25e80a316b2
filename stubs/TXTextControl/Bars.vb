' Stand-in for TX Text Control .NET: the button bar (font, size, bold/italic/underline, alignment),
' the ruler (page width and margins) and the status bar (page, line, column) of a TextControl.
Namespace TXTextControl

    Public Class ButtonBar
        Inherits Control

        Private _Tc As TextControl
        Private ReadOnly _Strip As New ToolStrip
        Private ReadOnly _FontName As New ToolStripComboBox
        Private ReadOnly _FontSize As New ToolStripComboBox
        Private ReadOnly _Bold As New ToolStripButton("B")
        Private ReadOnly _Italic As New ToolStripButton("I")
        Private ReadOnly _Underline As New ToolStripButton("U")
        Private _Updating As Boolean

        Public Sub New()
            _Strip.GripStyle = ToolStripGripStyle.Hidden
            _Strip.Dock = DockStyle.Fill
            _FontName.DropDownStyle = ComboBoxStyle.DropDown
            _FontName.Width = 140
            Try
                For Each family As FontFamily In FontFamily.Families
                    _FontName.Items.Add(family.Name)
                Next
            Catch
            End Try
            _FontSize.Width = 45
            For Each size As Integer In New Integer() {8, 9, 10, 11, 12, 14, 16, 18, 20, 24, 28, 36, 48, 72}
                _FontSize.Items.Add(size.ToString)
            Next
            _Bold.Font = New Font(_Strip.Font, FontStyle.Bold)
            _Italic.Font = New Font(_Strip.Font, FontStyle.Italic)
            _Underline.Font = New Font(_Strip.Font, FontStyle.Underline)
            _Strip.Items.AddRange(New ToolStripItem() {_FontName, _FontSize, New ToolStripSeparator, _Bold, _Italic, _Underline, New ToolStripSeparator})
            ' The stub makes only Left, Center and Right buttons because WinForms
            ' HorizontalAlignment has no Justify. TX Text Control's own alignment, by contrast,
            ' also includes Justify.
            For Each a As HorizontalAlignment In New HorizontalAlignment() {HorizontalAlignment.Left, HorizontalAlignment.Center, HorizontalAlignment.Right}
                Dim align As HorizontalAlignment = a
                Dim b As New ToolStripButton(a.ToString)
                AddHandler b.Click, Sub(s, e) WithBox(Sub(box) box.SelectionAlignment = align)
                _Strip.Items.Add(b)
            Next
            AddHandler _Bold.Click, Sub(s, e) Toggle(FontStyle.Bold)
            AddHandler _Italic.Click, Sub(s, e) Toggle(FontStyle.Italic)
            AddHandler _Underline.Click, Sub(s, e) Toggle(FontStyle.Underline)
            AddHandler _FontName.SelectedIndexChanged, Sub(s, e) ApplyFont()
            AddHandler _FontSize.SelectedIndexChanged, Sub(s, e) ApplyFont()
            AddHandler _FontName.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then ApplyFont()
            AddHandler _FontSize.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then ApplyFont()
            Controls.Add(_Strip)
            Size = New Size(400, 28)
        End Sub

        Friend Sub Attach(ByVal tc As TextControl)
            _Tc = tc
            UpdateFrom(tc)
        End Sub

        Private Sub WithBox(ByVal work As Action(Of RichTextBox))
            If _Tc Is Nothing OrElse _Updating Then Exit Sub
            work(_Tc.ActivePart.Box)
            _Tc.PartChanged(_Tc.ActivePart)
            _Tc.ActivePart.Box.Focus()
        End Sub

        Private Sub Toggle(ByVal style As FontStyle)
            WithBox(Sub(box)
                        Dim f As Font = SelectionFontOf(box)
                        box.SelectionFont = New Font(f, f.Style Xor style)
                    End Sub)
        End Sub

        Private Sub ApplyFont()
            WithBox(Sub(box)
                        Dim f As Font = SelectionFontOf(box)
                        Dim size As Single
                        If Not Single.TryParse(_FontSize.Text, size) OrElse size <= 0 Then size = f.Size / box.ZoomFactor
                        Dim name As String = If(_FontName.Text.Length > 0, _FontName.Text, f.FontFamily.Name)
                        Try
                            box.SelectionFont = New Font(name, size * box.ZoomFactor, f.Style)
                        Catch
                        End Try
                    End Sub)
        End Sub

        Friend Sub UpdateFrom(ByVal tc As TextControl)
            Dim box As RichTextBox = tc.ActivePart.Box
            Dim f As Font = SelectionFontOf(box)
            _Updating = True
            _FontName.Text = f.FontFamily.Name
            _FontSize.Text = (f.SizeInPoints / box.ZoomFactor).ToString("0.#")
            _Bold.Checked = f.Bold
            _Italic.Checked = f.Italic
            _Underline.Checked = f.Underline
            _Updating = False
        End Sub
    End Class

    ''' <summary>
    ''' The ruler only paints marks; it handles no mouse input. On TX Text Control's ruler, by
    ''' contrast, the user drags the margins, indents and tab stops.
    ''' </summary>
    Public Class RulerBar
        Inherits Control

        Private _Tc As TextControl

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Size = New Size(400, 25)
            BackColor = SystemColors.Control
        End Sub

        Friend Sub Attach(ByVal tc As TextControl)
            _Tc = tc
            Invalidate()
        End Sub

        ' Inch marks over the text area, with the margins shaded.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _Tc Is Nothing Then Exit Sub
            Dim scale As Single = 0.96F * _Tc.ZoomFactor / 100
            Dim textLeft As Single = _Tc.BoxLeftInRuler
            Dim marginLeft As Single = CSng(_Tc.PageMargins.Left) * scale
            Dim textWidth As Single = CSng(_Tc.TextWidth) * scale
            Dim pageLeft As Single = textLeft - marginLeft
            Dim pageWidth As Single = _Tc.PageSize.Width * scale
            e.Graphics.FillRectangle(SystemBrushes.ControlDark, pageLeft, 4, pageWidth, Height - 8)
            e.Graphics.FillRectangle(Brushes.White, textLeft, 4, textWidth, Height - 8)
            Dim inch As Integer = 0
            For x As Single = pageLeft To pageLeft + pageWidth Step 25 * scale
                Dim isInch As Boolean = (inch Mod 4 = 0)
                e.Graphics.DrawLine(Pens.Black, x, Height - 6, x, Height - If(isInch, 14, 9))
                If isInch AndAlso inch > 0 Then e.Graphics.DrawString((inch \ 4).ToString, Font, Brushes.Black, x + 1, 2)
                inch += 1
            Next
        End Sub
    End Class

    Public Class StatusBar
        Inherits Control

        Private _Tc As TextControl

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            Size = New Size(400, 19)
            BackColor = SystemColors.Control
        End Sub

        Friend Sub Attach(ByVal tc As TextControl)
            _Tc = tc
            UpdateFrom(tc)
        End Sub

        Friend Sub UpdateFrom(ByVal tc As TextControl)
            Dim p As InputPosition = tc.InputPosition
            Dim where As String = If(tc.ActiveHeaderFooter Is Nothing, String.Empty, tc.ActiveHeaderFooter.Type.ToString & "   ")
            Text = where & "Page " & p.Page & " of " & tc.Pages & "   Line " & p.Line & "   Column " & (p.Column + 1) & "   Zoom " & tc.ZoomFactor & "%"
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, 0, Width, 0)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Point(4, 3), ForeColor)
        End Sub
    End Class

End Namespace
