' Stand-in for TX Text Control .NET: lays the main text out in pages (page size, margins, page
' breaks, tables, images, text frames) and draws the pages with their headers and footers for printing, print
' preview and PDF export. Text is drawn in the control's font, without character formatting, with
' the indents and tab stops of its paragraphs.
Imports System.Drawing.Printing

Namespace TXTextControl

    Friend Class LayoutLine
        Public Page As Integer
        Public Start As Integer
        Public Length As Integer
        Public Text As String
        Public Top As Single
        Public Height As Single
        Public TabStops As Single()
        Public Indent As Single
        Public Image As Image
    End Class

    Friend Class PageLayout
        Public ReadOnly Lines As New List(Of LayoutLine)
        Public PageCount As Integer = 1
        Public ReadOnly Font As Font
        Public ReadOnly LineHeight As Single
        Public ReadOnly Left As Single, Top As Single, Width As Single, Height As Single

        Public Sub New(ByVal tc As TextControl)
            Font = tc.Font ' the text box holds it at the zoom
            LineHeight = Font.GetHeight(100)
            Left = CSng(tc.PageMargins.Left)
            Top = CSng(tc.PageMargins.Top)
            Width = CSng(tc.TextWidth)
            Height = Math.Max(LineHeight, CSng(tc.PageSize.Height - tc.PageMargins.Top - tc.PageMargins.Bottom))
            Build(tc.Body)
        End Sub

        Private Sub Build(ByVal part As TextPart)
            Dim text As String = part.Text
            Dim tables As List(Of Table) = part.Items(Of Table)()
            Dim images As List(Of Image) = part.Items(Of Image)()
            Dim frames As List(Of TextFrame) = part.Items(Of TextFrame)()
            Dim frameTop As Single = 0
            Using bmp As New Bitmap(1, 1)
                Using g As Graphics = Graphics.FromImage(bmp)
                    Dim measure As New TextMeasure(g, Font)
                    Dim page As Integer = 1
                    Dim y As Single = 0
                    Dim p As Integer = 0
                    Do
                        Dim paraEnd As Integer = text.IndexOfAny(New Char() {ControlChars.Lf, ChrW(12)}, p)
                        If paraEnd < 0 Then paraEnd = text.Length
                        ' indents and tab stops in 1/100 inch; tab stops count from the indent here
                        Dim pf As ParagraphFormat = part.FormatAt(p)
                        Dim indent As Single = pf.LeftIndent / 0.96F, hanging As Single = pf.HangingIndent / 0.96F
                        Dim stops As Single() = Nothing
                        If pf.Tabs.Length > 0 Then stops = pf.Tabs.Select(Function(t) t / 0.96F - indent).Where(Function(t) t > 0).ToArray
                        Dim room As Single = Math.Max(50, Width - Math.Max(indent, indent + hanging) - pf.RightIndent / 0.96F)
                        Dim inTable As Boolean = False
                        For Each t As Table In tables
                            If p >= t.Range.Start AndAlso p <= t.Range.Start + t.Range.Length Then
                                inTable = True
                                Dim x As Single = 0
                                Dim list As New List(Of Single)
                                For Each w As Integer In t.ColumnWidths
                                    x += w / 14.4F
                                    list.Add(x)
                                Next
                                stops = list.ToArray
                            End If
                        Next
                        ' the text of a text frame is laid out in its width, the text after it below it
                        Dim frame As TextFrame = frames.FirstOrDefault(Function(f) p >= f.Range.Start AndAlso p < f.Range.Start + f.Range.Length)
                        If frame IsNot Nothing Then room = Math.Min(room, frame.Size.Width / 14.4F)
                        ' Table rows reach this call with whole set, so Wrap gives each row a
                        ' single line and a long row runs past its column edges, whereas TX Text
                        ' Control wraps text inside each table cell.
                        For Each seg As Integer() In Wrap(text, p, paraEnd, measure, stops, room, inTable)
                            Dim line As New LayoutLine
                            line.Indent = If(seg(0) = p, indent, indent + hanging)
                            line.Start = seg(0)
                            line.Length = seg(1)
                            line.Text = text.Substring(seg(0), seg(1))
                            line.TabStops = stops
                            line.Height = LineHeight
                            For Each im As Image In images
                                If im.Range.Start >= line.Start AndAlso im.Range.Start < line.Start + Math.Max(1, line.Length) Then
                                    line.Image = im
                                    line.Height = Math.Max(LineHeight, im.Size.Height / 14.4F)
                                End If
                            Next
                            ' room for the border drawn 5 units around a frame
                            Dim frameStart As Boolean = frame IsNot Nothing AndAlso line.Start = frame.Range.Start
                            If frameStart Then y += 6
                            If y + line.Height > Height AndAlso y > 0 Then
                                page += 1
                                y = 0
                            End If
                            line.Page = page
                            line.Top = y
                            If frameStart Then frameTop = y
                            y += line.Height
                            Lines.Add(line)
                        Next
                        If frame IsNot Nothing AndAlso paraEnd >= frame.Range.Start + frame.Range.Length - 1 Then
                            y = Math.Max(y, frameTop + frame.Size.Height / 14.4F + 6)
                        End If
                        If paraEnd >= text.Length Then Exit Do
                        If text(paraEnd) = ChrW(12) Then
                            page += 1
                            y = 0
                        End If
                        p = paraEnd + 1
                    Loop
                    PageCount = page
                End Using
            End Using
        End Sub

        ' Breaks a paragraph into lines at spaces so each fits the width (table rows stay whole).
        Private Function Wrap(ByVal text As String, ByVal start As Integer, ByVal [end] As Integer, ByVal measure As TextMeasure, ByVal stops As Single(), ByVal width As Single, ByVal whole As Boolean) As List(Of Integer())
            Dim result As New List(Of Integer())
            Dim lineStart As Integer = start
            Dim x As Single = 0
            Dim tabIndex As Integer = 0
            Dim i As Integer = start
            While i < [end] AndAlso Not whole
                If text(i) = ControlChars.Tab Then
                    tabIndex += 1
                    x = TextMeasure.NextStop(x, tabIndex, stops)
                    i += 1
                    Continue While
                End If
                ' a token is a word with the spaces after it
                Dim j As Integer = i
                While j < [end] AndAlso text(j) <> " "c AndAlso text(j) <> ControlChars.Tab
                    j += 1
                End While
                Dim wordEnd As Integer = j
                While j < [end] AndAlso text(j) = " "c
                    j += 1
                End While
                Dim wordWidth As Single = measure.Plain(text.Substring(i, wordEnd - i))
                If x + wordWidth > width AndAlso i > lineStart Then
                    result.Add(New Integer() {lineStart, i - lineStart})
                    lineStart = i
                    x = 0
                    tabIndex = 0
                End If
                x += measure.Plain(text.Substring(i, j - i))
                i = j
            End While
            result.Add(New Integer() {lineStart, [end] - lineStart})
            Return result
        End Function

        Public Sub Locate(ByVal position As Integer, ByRef page As Integer, ByRef line As Integer, ByRef column As Integer)
            page = 1 : line = 1 : column = 0
            Dim found As LayoutLine = Nothing
            For Each l As LayoutLine In Lines
                If l.Start <= position Then found = l Else Exit For
            Next
            If found Is Nothing Then Exit Sub
            page = found.Page
            column = position - found.Start
            For Each l As LayoutLine In Lines
                If l.Page = page Then
                    If l Is found Then Exit For
                    line += 1
                End If
            Next
        End Sub

        Public Function PositionOf(ByVal page As Integer, ByVal line As Integer, ByVal column As Integer) As Integer
            Dim n As Integer = 0
            For Each l As LayoutLine In Lines
                If l.Page = page Then
                    n += 1
                    If n = Math.Max(1, line) Then Return l.Start + Math.Max(0, Math.Min(column, l.Length))
                ElseIf l.Page > page Then
                    Return l.Start
                End If
            Next
            If Lines.Count = 0 Then Return 0
            Dim last As LayoutLine = Lines(Lines.Count - 1)
            Return last.Start + last.Length
        End Function
    End Class

    ' Measures text in 1/100 inch, tabs going to the next stop (every half inch without stops).
    Friend Class TextMeasure
        Private ReadOnly _G As Graphics
        Private ReadOnly _Font As Font
        Private ReadOnly _Cache As New Dictionary(Of String, Single)

        Public Sub New(ByVal g As Graphics, ByVal font As Font)
            _G = g
            _Font = font
        End Sub

        Public Shared ReadOnly Format As StringFormat = MakeFormat()

        Private Shared Function MakeFormat() As StringFormat
            Dim f As StringFormat = CType(StringFormat.GenericTypographic.Clone, StringFormat)
            f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            Return f
        End Function

        Public Function Plain(ByVal s As String) As Single
            If s.Length = 0 Then Return 0
            Dim w As Single
            If _Cache.TryGetValue(s, w) Then Return w
            w = _G.MeasureString(s, _Font, PointF.Empty, Format).Width * 100.0F / _G.DpiX
            If _Cache.Count < 5000 Then _Cache(s) = w
            Return w
        End Function

        Public Function Width(ByVal s As String, ByVal stops As Single()) As Single
            Dim parts() As String = s.Split(ControlChars.Tab)
            Dim x As Single = 0
            For i As Integer = 0 To parts.Length - 1
                If i > 0 Then x = NextStop(x, i, stops)
                x += Plain(parts(i))
            Next
            Return x
        End Function

        Public Shared Function NextStop(ByVal x As Single, ByVal index As Integer, ByVal stops As Single()) As Single
            If stops IsNot Nothing AndAlso index - 1 < stops.Length Then Return Math.Max(x, stops(index - 1))
            Return CSng((Math.Floor(x / 50) + 1) * 50)
        End Function
    End Class

    ' Something pages are drawn on: a printer/preview Graphics or a PDF page. Units are 1/100 inch.
    Friend Interface IPageCanvas
        Sub DrawText(ByVal text As String, ByVal x As Single, ByVal y As Single)
        Sub DrawImage(ByVal image As Image, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single)
        Sub DrawRectangle(ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single)
        Function MeasureText(ByVal text As String) As Single
    End Interface

    Friend Class GraphicsCanvas
        Implements IPageCanvas

        Private ReadOnly _G As Graphics
        Private ReadOnly _Font As Font

        ' A printer's Graphics works in 1/100 inch; a bitmap's world is scaled to 1/100 inch by the caller
    ' (printer = False), and the font is sized in those units.
        Public Sub New(ByVal g As Graphics, ByVal font As Font, Optional ByVal printer As Boolean = True)
            _G = g
            If printer Then
                _G.PageUnit = GraphicsUnit.Display
                _Font = font
            Else
                _Font = New Font(font.FontFamily, font.SizeInPoints * 100.0F / 72.0F, font.Style, GraphicsUnit.World)
            End If
        End Sub

        Public Sub DrawText(ByVal text As String, ByVal x As Single, ByVal y As Single) Implements IPageCanvas.DrawText
            _G.DrawString(text, _Font, Brushes.Black, x, y, StringFormat.GenericTypographic)
        End Sub

        Public Sub DrawImage(ByVal image As Image, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single) Implements IPageCanvas.DrawImage
            Using bmp As Bitmap = image.ToBitmap
                _G.DrawImage(bmp, x, y, width, height)
            End Using
        End Sub

        Public Sub DrawRectangle(ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single) Implements IPageCanvas.DrawRectangle
            _G.DrawRectangle(Pens.Gray, x, y, width, height)
        End Sub

        Public Function MeasureText(ByVal text As String) As Single Implements IPageCanvas.MeasureText
            Return _G.MeasureString(text, _Font, PointF.Empty, TextMeasure.Format).Width
        End Function
    End Class

    ' A snapshot of a control's pages, drawn page by page.
    Friend Class PageRenderer
        Private ReadOnly _Layout As PageLayout
        Private ReadOnly _Headers As New Dictionary(Of Integer, String())
        Private ReadOnly _Footers As New Dictionary(Of Integer, String())
        Private ReadOnly _HeaderTop As New Dictionary(Of Integer, Single)
        Private ReadOnly _FooterBottom As New Dictionary(Of Integer, Single)
        Private ReadOnly _Frames As New List(Of Object())
        Public ReadOnly PageSize As Size
        Public ReadOnly Font As Font
        Private _NextPage As Integer
        Private _LastPage As Integer

        Public Sub New(ByVal tc As TextControl)
            _Layout = New PageLayout(tc)
            PageSize = tc.PageSize
            Font = _Layout.Font
            For page As Integer = 1 To _Layout.PageCount
                Dim h As HeaderFooter = tc.HeadersAndFooters.ForPage(page, False)
                If h IsNot Nothing Then
                    _Headers(page) = h.TextForPage(page).Split(ControlChars.Lf)
                    _HeaderTop(page) = h.Distance / 14.4F
                End If
                Dim f As HeaderFooter = tc.HeadersAndFooters.ForPage(page, True)
                If f IsNot Nothing Then
                    _Footers(page) = f.TextForPage(page).Split(ControlChars.Lf)
                    _FooterBottom(page) = tc.PageSize.Height - f.Distance / 14.4F
                End If
            Next
            For Each frame As TextFrame In tc.Body.Items(Of TextFrame)()
                _Frames.Add(New Object() {frame.Range.Start, frame.Size})
            Next
        End Sub

        Public ReadOnly Property PageCount() As Integer
            Get
                Return _Layout.PageCount
            End Get
        End Property

        Public Sub DrawPage(ByVal page As Integer, ByVal canvas As IPageCanvas)
            Dim lh As Single = _Layout.LineHeight
            If _Headers.ContainsKey(page) Then
                Dim y As Single = _HeaderTop(page)
                For Each s As String In _Headers(page)
                    DrawLine(canvas, s, _Layout.Left, y, Nothing)
                    y += lh
                Next
            End If
            If _Footers.ContainsKey(page) Then
                Dim y As Single = _FooterBottom(page) - lh * _Footers(page).Length
                For Each s As String In _Footers(page)
                    DrawLine(canvas, s, _Layout.Left, y, Nothing)
                    y += lh
                Next
            End If
            For Each line As LayoutLine In _Layout.Lines
                If line.Page <> page Then Continue For
                Dim y As Single = _Layout.Top + line.Top
                If line.Image IsNot Nothing Then
                    ' text before the picture, the picture, then the rest of the line after it
                    Dim im As Image = line.Image
                    Dim cut As Integer = Math.Max(0, Math.Min(line.Text.Length, im.Range.Start - line.Start))
                    Dim before As String = line.Text.Substring(0, cut)
                    Dim after As String = line.Text.Substring(Math.Min(line.Text.Length, cut + im.Range.Length))
                    Dim x As Single = _Layout.Left + line.Indent + canvas.MeasureText(before)
                    Dim w As Single = im.Size.Width / 14.4F
                    canvas.DrawImage(im, x, y, w, im.Size.Height / 14.4F)
                    DrawLine(canvas, before, _Layout.Left + line.Indent, y + line.Height - lh, Nothing)
                    DrawLine(canvas, after, x + w, y + line.Height - lh, Nothing)
                Else
                    DrawLine(canvas, line.Text, _Layout.Left + line.Indent, y, line.TabStops)
                End If
                For Each frame As Object() In _Frames
                    If CInt(frame(0)) = line.Start Then
                        Dim size As Size = CType(frame(1), Size)
                        canvas.DrawRectangle(_Layout.Left - 5, y - 5, size.Width / 14.4F + 10, size.Height / 14.4F + 10)
                    End If
                Next
            Next
        End Sub

        Private Shared Sub DrawLine(ByVal canvas As IPageCanvas, ByVal text As String, ByVal left As Single, ByVal y As Single, ByVal stops As Single())
            Dim parts() As String = text.Split(ControlChars.Tab)
            Dim x As Single = 0
            For i As Integer = 0 To parts.Length - 1
                If i > 0 Then x = TextMeasure.NextStop(x, i, stops)
                If parts(i).Length > 0 Then canvas.DrawText(parts(i), left + x, y)
                x += canvas.MeasureText(parts(i))
            Next
        End Sub

        Public Sub Attach(ByVal document As PrintDocument)
            AddHandler document.BeginPrint, AddressOf Document_BeginPrint
            AddHandler document.PrintPage, AddressOf Document_PrintPage
        End Sub

        Public Sub Detach(ByVal document As PrintDocument)
            RemoveHandler document.BeginPrint, AddressOf Document_BeginPrint
            RemoveHandler document.PrintPage, AddressOf Document_PrintPage
        End Sub

        Private Sub Document_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            Dim settings As PrinterSettings = DirectCast(sender, PrintDocument).PrinterSettings
            _NextPage = 1
            _LastPage = PageCount
            If settings.PrintRange = PrintRange.SomePages Then
                _NextPage = Math.Max(1, settings.FromPage)
                _LastPage = Math.Min(PageCount, Math.Max(_NextPage, settings.ToPage))
            End If
        End Sub

        Private Sub Document_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            DrawPage(_NextPage, New GraphicsCanvas(e.Graphics, _Layout.Font))
            _NextPage += 1
            e.HasMorePages = _NextPage <= _LastPage
        End Sub
    End Class

End Namespace
