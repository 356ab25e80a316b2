' Stand-in for TX Text Control .NET: the built-in dialogs (find/replace, paragraph, tabs, list,
' styles, image, text frame, table) as small WinForms dialogs, and the print preview dialog.
Imports System.Drawing.Printing

Namespace TXTextControl

    ' A small dialog of labelled fields with OK and Cancel.
    Friend Class FieldForm
        Inherits Form

        Private ReadOnly _Table As New TableLayoutPanel

        Public Sub New(ByVal title As String)
            Text = title
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            AutoSize = True
            AutoSizeMode = AutoSizeMode.GrowAndShrink
            _Table.ColumnCount = 2
            _Table.AutoSize = True
            _Table.Dock = DockStyle.Fill
            _Table.Padding = New Padding(8)
            Controls.Add(_Table)
        End Sub

        Public Function Add(Of T As Control)(ByVal label As String, ByVal field As T) As T
            Dim l As New Label
            l.Text = label
            l.AutoSize = True
            l.Anchor = AnchorStyles.Left
            _Table.Controls.Add(l)
            field.Width = 160
            _Table.Controls.Add(field)
            Return field
        End Function

        Public Function Number(ByVal label As String, ByVal value As Decimal, ByVal min As Decimal, ByVal max As Decimal, Optional ByVal decimals As Integer = 0) As NumericUpDown
            Dim n As New NumericUpDown
            n.DecimalPlaces = decimals
            n.Increment = If(decimals > 0, 0.1D, 1D)
            n.Minimum = min
            n.Maximum = max
            n.Value = Math.Max(min, Math.Min(max, value))
            Return Add(label, n)
        End Function

        Public Function Choice(ByVal label As String, ByVal items() As String, ByVal selected As Integer) As ComboBox
            Dim c As New ComboBox
            c.DropDownStyle = ComboBoxStyle.DropDownList
            c.Items.AddRange(items)
            c.SelectedIndex = Math.Max(0, Math.Min(items.Length - 1, selected))
            Return Add(label, c)
        End Function

        Public Function Run(ByVal owner As Control) As DialogResult
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
            _Table.Controls.Add(ok)
            _Table.Controls.Add(cancel)
            AcceptButton = ok
            CancelButton = cancel
            Dim top As Control = If(owner Is Nothing, Nothing, owner.TopLevelControl)
            Return If(top Is Nothing, ShowDialog(), ShowDialog(top))
        End Function
    End Class

    Friend Module FormatDialogs

        Public Function Font(ByVal tc As TextControl) As DialogResult
            Dim box As RichTextBox = tc.ActivePart.Box
            Using dlg As New System.Windows.Forms.FontDialog
                dlg.ShowColor = True
                dlg.Font = ScaledFont(SelectionFontOf(box), 1 / box.ZoomFactor)
                dlg.Color = box.SelectionColor
                Dim result As DialogResult = dlg.ShowDialog(tc.TopLevelControl)
                If result = DialogResult.OK Then
                    box.SelectionFont = ScaledFont(dlg.Font, box.ZoomFactor)
                    box.SelectionColor = dlg.Color
                    tc.PartChanged(tc.ActivePart)
                End If
                Return result
            End Using
        End Function

        ' Indents and tabs are kept by the part (Mono's RichTextBox ignores them) and set on the box too.
        Public Function Paragraph(ByVal tc As TextControl) As DialogResult
            Dim box As RichTextBox = tc.ActivePart.Box
            Dim now As ParagraphFormat = tc.ActivePart.FormatAt(box.SelectionStart)
            ' The dialog sets only alignment and three indents. TX Text Control's paragraph dialog
            ' also sets line spacing and the spacing before and after a paragraph.
            Using f As New FieldForm("Paragraph")
                ' The choices are in the order of the WinForms HorizontalAlignment values (Left 0,
                ' Right 1, Center 2), so the selected index casts straight back. There is no
                ' Justify entry, although TX Text Control paragraphs can be justified.
                Dim align As ComboBox = f.Choice("Alignment", New String() {"Left", "Right", "Center"}, CInt(box.SelectionAlignment))
                Dim left As NumericUpDown = f.Number("Left indent (in)", CDec(now.LeftIndent / 96), 0, 10, 2)
                Dim right As NumericUpDown = f.Number("Right indent (in)", CDec(now.RightIndent / 96), 0, 10, 2)
                Dim hanging As NumericUpDown = f.Number("Hanging indent (in)", CDec(now.HangingIndent / 96), -5, 5, 2)
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then
                    box.SelectionAlignment = CType(align.SelectedIndex, HorizontalAlignment)
                    box.SelectionIndent = CInt(left.Value * 96)
                    box.SelectionRightIndent = CInt(right.Value * 96)
                    box.SelectionHangingIndent = CInt(hanging.Value * 96)
                    tc.ActivePart.SetFormat(box.SelectionStart, box.SelectionLength, Sub(pf)
                                                                                          pf.LeftIndent = CInt(left.Value * 96)
                                                                                          pf.RightIndent = CInt(right.Value * 96)
                                                                                          pf.HangingIndent = CInt(hanging.Value * 96)
                                                                                      End Sub)
                    tc.PartChanged(tc.ActivePart)
                End If
                Return result
            End Using
        End Function

        Public Function Tabs(ByVal tc As TextControl) As DialogResult
            Dim box As RichTextBox = tc.ActivePart.Box
            Using f As New FieldForm("Tabs")
                Dim stops As New List(Of String)
                For Each t As Integer In tc.ActivePart.FormatAt(box.SelectionStart).Tabs
                    stops.Add((t / 96).ToString("0.##", Globalization.CultureInfo.InvariantCulture))
                Next
                ' Only tab positions are edited here. TX Text Control also stores a type for each
                ' tab stop (left, right, center or decimal) and edits that type in its tabs
                ' dialog.
                Dim list As TextBox = f.Add("Tab stops (in, comma separated)", New TextBox With {.Text = String.Join(", ", stops)})
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then
                    Dim values As New List(Of Integer)
                    For Each s As String In list.Text.Split(","c)
                        Dim d As Double
                        If Double.TryParse(s.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) AndAlso d > 0 Then values.Add(CInt(d * 96))
                    Next
                    values.Sort()
                    box.SelectionTabs = values.ToArray
                    tc.ActivePart.SetFormat(box.SelectionStart, box.SelectionLength, Sub(pf) pf.Tabs = values.ToArray)
                    tc.PartChanged(tc.ActivePart)
                End If
                Return result
            End Using
        End Function

        Public Function ListFormat(ByVal tc As TextControl) As DialogResult
            Dim lf As ListFormat = tc.Selection.ListFormat
            Using f As New FieldForm("Bullets and Numbering")
                Dim type As ComboBox = f.Choice("List", New String() {"None", "Bullets", "Numbers"}, Math.Min(2, CInt(lf.Type)))
                Dim format As ComboBox = f.Choice("Number format", New String() {"1, 2, 3", "a, b, c", "A, B, C", "i, ii, iii", "I, II, III"}, CInt(lf.NumberFormat) - 1)
                Dim level As NumericUpDown = f.Number("Level", lf.Level, 1, 10)
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then
                    Dim t As ListType = CType(type.SelectedIndex, ListType)
                    Dim nf As NumberFormat = CType(format.SelectedIndex + 1, NumberFormat)
                    Dim lv As Integer = CInt(level.Value)
                    tc.Batch(Sub() Lists.Apply(tc.ActivePart, Sub(m)
                                                                  m.Type = t
                                                                  m.Format = nf
                                                                  m.Level = lv
                                                              End Sub))
                End If
                Return result
            End Using
        End Function

        ' Paragraph styles: font size and weight for the selected paragraphs.
        Public Function Styles(ByVal tc As TextControl) As DialogResult
            Dim box As RichTextBox = tc.ActivePart.Box
            ' The five style names here map to fixed fonts built from the control's font, and
            ' applying one only changes the font of the covered paragraphs. In TX Text Control,
            ' styles are named paragraph styles kept in the document and assigned to the
            ' paragraphs.
            Dim names() As String = {"Normal", "Heading 1", "Heading 2", "Heading 3", "Quote"}
            Using f As New FieldForm("Styles")
                Dim style As ComboBox = f.Choice("Style", names, 0)
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then
                    Dim text As String = tc.ActivePart.Text
                    Dim s As Integer = box.SelectionStart, e As Integer = box.SelectionStart + box.SelectionLength
                    Dim ps As Integer = If(s = 0, 0, text.LastIndexOf(ControlChars.Lf, s - 1) + 1)
                    Dim pe As Integer = text.IndexOf(ControlChars.Lf, e)
                    If pe < 0 Then pe = text.Length
                    Dim baseFont As Font = tc.Font
                    Dim newFont As Font
                    Select Case style.SelectedIndex
                        Case 1 : newFont = New Font(baseFont.FontFamily, 16, FontStyle.Bold)
                        Case 2 : newFont = New Font(baseFont.FontFamily, 14, FontStyle.Bold)
                        Case 3 : newFont = New Font(baseFont.FontFamily, 12, FontStyle.Bold Or FontStyle.Italic)
                        Case 4 : newFont = New Font(baseFont.FontFamily, baseFont.Size, FontStyle.Italic)
                        Case Else : newFont = baseFont
                    End Select
                    box.Select(ps, pe - ps)
                    box.SelectionFont = ScaledFont(newFont, box.ZoomFactor)
                    box.Select(s, e - s)
                    tc.PartChanged(tc.ActivePart)
                End If
                Return result
            End Using
        End Function

        Public Function ImageAttributes(ByVal tc As TextControl) As DialogResult
            Dim image As Image = tc.Images.GetItem
            If image Is Nothing Then Return DialogResult.Cancel
            Using f As New FieldForm("Image")
                Dim w As NumericUpDown = f.Number("Width (in)", CDec(image.Size.Width / 1440), 0.1D, 20, 2)
                Dim h As NumericUpDown = f.Number("Height (in)", CDec(image.Size.Height / 1440), 0.1D, 20, 2)
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then tc.Batch(Sub() image.Size = New Size(CInt(w.Value * 1440), CInt(h.Value * 1440)))
                Return result
            End Using
        End Function

        Public Function TextFrameAttributes(ByVal tc As TextControl) As DialogResult
            Dim frame As TextFrame = tc.TextFrames.GetItem
            If frame Is Nothing Then Return DialogResult.Cancel
            Using f As New FieldForm("Text Frame")
                Dim w As NumericUpDown = f.Number("Width (in)", CDec(frame.Size.Width / 1440), 0.1D, 20, 2)
                Dim h As NumericUpDown = f.Number("Height (in)", CDec(frame.Size.Height / 1440), 0.1D, 20, 2)
                Dim border As NumericUpDown = f.Number("Border width (pt)", frame.BorderWidth, 0, 10)
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then
                    frame.Size = New Size(CInt(w.Value * 1440), CInt(h.Value * 1440))
                    frame.BorderWidth = CInt(border.Value)
                    tc.PartChanged(tc.Body)
                End If
                Return result
            End Using
        End Function

        Public Function TableFormat(ByVal tc As TextControl) As DialogResult
            Dim table As Table = tc.Tables.GetItem
            If table Is Nothing Then Return DialogResult.Cancel
            Dim column As TableColumn = table.Columns.GetItem
            ' The dialog edits only the width of the current column and the grid-line switch. TX
            ' Text Control's table dialog also sets borders, shading and cell layout.
            Using f As New FieldForm("Table")
                Dim width As NumericUpDown = f.Number("Column " & column.Column & " width (in)", CDec(column.Width / 1440), 0.1D, 20, 2)
                Dim grid As CheckBox = f.Add("Grid lines", New CheckBox With {.Checked = tc.Tables.GridLines})
                Dim result As DialogResult = f.Run(tc)
                If result = DialogResult.OK Then
                    column.Width = CInt(width.Value * 1440)
                    tc.Tables.GridLines = grid.Checked
                    tc.PartChanged(tc.ActivePart)
                End If
                Return result
            End Using
        End Function
    End Module

    ' Find and Find/Replace in the active text part.
    Friend Class FindReplaceForm
        Inherits Form

        Private ReadOnly _Tc As TextControl
        Private ReadOnly _Find As New TextBox
        Private ReadOnly _ReplaceWith As New TextBox
        Private ReadOnly _MatchCase As New CheckBox
        Private ReadOnly _Status As New Label
        Private _Found As Boolean

        Public Shared Function Run(ByVal tc As TextControl, ByVal replace As Boolean) As DialogResult
            Using f As New FindReplaceForm(tc, replace)
                Dim top As Control = tc.TopLevelControl
                f.ShowDialog(top)
                Return If(f._Found, DialogResult.OK, DialogResult.Cancel)
            End Using
        End Function

        Private Sub New(ByVal tc As TextControl, ByVal replace As Boolean)
            _Tc = tc
            Text = If(replace, "Replace", "Find")
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(380, If(replace, 130, 100))
            Controls.Add(New Label With {.Text = "Find what:", .Location = New Point(8, 12), .AutoSize = True})
            _Find.SetBounds(100, 8, 170, 20)
            _Find.Text = tc.ActivePart.Box.SelectedText
            Controls.Add(_Find)
            Dim y As Integer = 36
            If replace Then
                Controls.Add(New Label With {.Text = "Replace with:", .Location = New Point(8, 40), .AutoSize = True})
                _ReplaceWith.SetBounds(100, 36, 170, 20)
                Controls.Add(_ReplaceWith)
                y = 64
            End If
            _MatchCase.Text = "Match case"
            _MatchCase.SetBounds(100, y, 170, 20)
            Controls.Add(_MatchCase)
            _Status.SetBounds(8, y + 26, 270, 20)
            Controls.Add(_Status)
            Dim btnFind As New Button With {.Text = "Find Next", .Bounds = New Rectangle(285, 8, 85, 24)}
            AddHandler btnFind.Click, Sub(s, e) FindNext()
            Controls.Add(btnFind)
            AcceptButton = btnFind
            If replace Then
                Dim one As New Button With {.Text = "Replace", .Bounds = New Rectangle(285, 36, 85, 24)}
                AddHandler one.Click, Sub(s, e) ReplaceOne()
                Controls.Add(one)
                Dim all As New Button With {.Text = "Replace All", .Bounds = New Rectangle(285, 64, 85, 24)}
                AddHandler all.Click, Sub(s, e) ReplaceAll()
                Controls.Add(all)
            End If
            Dim close As New Button With {.Text = "Close", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(285, If(replace, 92, 36), 85, 24)}
            Controls.Add(close)
            CancelButton = close
        End Sub

        Private ReadOnly Property Comparison() As StringComparison
            Get
                Return If(_MatchCase.Checked, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            End Get
        End Property

        Private Function FindNext() As Boolean
            If _Find.Text.Length = 0 Then Return False
            Dim part As TextPart = _Tc.ActivePart
            Dim from As Integer = part.Box.SelectionStart + part.Box.SelectionLength
            Dim i As Integer = part.Text.IndexOf(_Find.Text, Math.Min(from, part.Text.Length), Comparison)
            If i < 0 Then i = part.Text.IndexOf(_Find.Text, Comparison)
            If i < 0 Then
                _Status.Text = "The text was not found."
                Return False
            End If
            _Found = True
            _Status.Text = String.Empty
            part.SelectRange(i, _Find.Text.Length)
            part.Box.ScrollToCaret()
            Return True
        End Function

        Private Sub ReplaceOne()
            Dim part As TextPart = _Tc.ActivePart
            If String.Equals(part.Box.SelectedText, _Find.Text, Comparison) AndAlso _Find.Text.Length > 0 Then
                _Tc.Selection.Text = _ReplaceWith.Text
            End If
            FindNext()
        End Sub

        Private Sub ReplaceAll()
            If _Find.Text.Length = 0 Then Exit Sub
            Dim part As TextPart = _Tc.ActivePart
            Dim count As Integer = 0
            _Tc.Batch(Sub()
                          Dim i As Integer = part.Text.IndexOf(_Find.Text, Comparison)
                          While i >= 0
                              Dim n As Integer = part.ReplaceRange(i, _Find.Text.Length, _ReplaceWith.Text)
                              count += 1
                              i = part.Text.IndexOf(_Find.Text, Math.Min(i + n, part.Text.Length), Comparison)
                          End While
                      End Sub)
            If count > 0 Then _Found = True
            _Status.Text = count & " replacement(s) made."
        End Sub
    End Class

    ' Print preview: the control's pages drawn as images, page by page, with zoom and printing.
    ' It draws the pages itself, so it works without an installed printer.
    Public Class PrintPreviewDialog
        Inherits Form

        Private _Renderer As PageRenderer
        Private _Document As PrintDocument
        Private _Page As Integer = 1
        Private _Zoom As Single = 0.75F
        Private ReadOnly _View As New Panel
        Private ReadOnly _Picture As New PictureBox
        Private ReadOnly _PageLabel As New ToolStripLabel

        Public Sub New()
            Text = "Print Preview"
            Size = New Size(900, 750)
            StartPosition = FormStartPosition.CenterParent
            ShowInTaskbar = False
            Dim strip As New ToolStrip
            Dim print As New ToolStripButton("Print...")
            Dim prev As New ToolStripButton("< Previous")
            Dim [next] As New ToolStripButton("Next >")
            Dim zoomIn As New ToolStripButton("Zoom +")
            Dim zoomOut As New ToolStripButton("Zoom -")
            Dim btnClose As New ToolStripButton("Close")
            strip.Items.AddRange(New ToolStripItem() {print, New ToolStripSeparator, prev, _PageLabel, [next], New ToolStripSeparator, zoomOut, zoomIn, New ToolStripSeparator, btnClose})
            AddHandler print.Click, Sub(s, e) PrintPages()
            AddHandler prev.Click, Sub(s, e) ShowPage(_Page - 1)
            AddHandler [next].Click, Sub(s, e) ShowPage(_Page + 1)
            AddHandler zoomIn.Click, Sub(s, e) SetZoom(_Zoom * 1.25F)
            AddHandler zoomOut.Click, Sub(s, e) SetZoom(_Zoom / 1.25F)
            AddHandler btnClose.Click, Sub(s, e) Close()
            _View.Dock = DockStyle.Fill
            _View.AutoScroll = True
            _View.BackColor = SystemColors.AppWorkspace
            _Picture.Location = New Point(20, 20)
            _Picture.SizeMode = PictureBoxSizeMode.AutoSize
            _View.Controls.Add(_Picture)
            Controls.Add(_View)
            Controls.Add(strip)
        End Sub

        Friend ReadOnly Property PageCount() As Integer
            Get
                Return If(_Renderer Is Nothing, 0, _Renderer.PageCount)
            End Get
        End Property

        ' Draws one page at the zoom into a bitmap.
        Friend Function RenderPage(ByVal page As Integer) As Bitmap
            Dim size As Size = _Renderer.PageSize
            Dim bmp As New Bitmap(Math.Max(1, CInt(size.Width * 0.96F * _Zoom)), Math.Max(1, CInt(size.Height * 0.96F * _Zoom)))
            bmp.SetResolution(96, 96)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.ScaleTransform(0.96F * _Zoom, 0.96F * _Zoom)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                _Renderer.DrawPage(page, New GraphicsCanvas(g, _Renderer.Font, False))
            End Using
            Return bmp
        End Function

        Private Sub ShowPage(ByVal page As Integer)
            If _Renderer Is Nothing Then Exit Sub
            _Page = Math.Max(1, Math.Min(_Renderer.PageCount, page))
            Dim old As Drawing.Image = _Picture.Image
            _Picture.Image = RenderPage(_Page)
            If old IsNot Nothing Then old.Dispose()
            _PageLabel.Text = "Page " & _Page & " of " & _Renderer.PageCount
        End Sub

        Private Sub SetZoom(ByVal zoom As Single)
            _Zoom = Math.Max(0.2F, Math.Min(3.0F, zoom))
            ShowPage(_Page)
        End Sub

        Private Sub PrintPages()
            Using dlg As New PrintDialog
                dlg.Document = _Document
                dlg.AllowSomePages = True
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            End Using
            _Renderer.Attach(_Document)
            Try
                _Document.Print()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                _Renderer.Detach(_Document)
            End Try
        End Sub

        Private Sub Prepare(ByVal textControl As TextControl, ByVal printDocument As PrintDocument)
            _Renderer = New PageRenderer(textControl)
            _Document = printDocument
            If printDocument IsNot Nothing AndAlso printDocument.DocumentName.Length > 0 Then Text = "Print Preview - " & printDocument.DocumentName
            ShowPage(1)
        End Sub

        Public Overloads Sub Show(ByVal textControl As TextControl, ByVal printDocument As PrintDocument)
            Prepare(textControl, printDocument)
            Dim top As Control = textControl.TopLevelControl
            If top Is Nothing Then ShowDialog() Else ShowDialog(top)
        End Sub

        Public Overloads Function ShowDialog(ByVal owner As IWin32Window, ByVal textControl As TextControl, ByVal printDocument As PrintDocument) As DialogResult
            Prepare(textControl, printDocument)
            Return ShowDialog(owner)
        End Function
    End Class

End Namespace
