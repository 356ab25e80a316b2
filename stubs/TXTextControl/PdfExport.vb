' Stand-in for TX Text Control .NET: PDF export of the laid-out pages, written with PDFsharp.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace TXTextControl

    ' Draws a page on a PDFsharp page; positions come in 1/100 inch, PDFsharp works in points.
    Friend Class PdfCanvas
        Implements IPageCanvas

        Private ReadOnly _G As XGraphics
        Private ReadOnly _Font As XFont
        Private ReadOnly _Ascent As Single

        ''' <summary>
        ''' Every string on the page is drawn with this one font from the renderer, so character
        ''' formatting within the text (other fonts, sizes, bold or italic runs) does not reach the
        ''' PDF, unlike TX Text Control's own PDF export, which keeps the formatting of the text.
        ''' </summary>
        Public Sub New(ByVal g As XGraphics, ByVal font As Font)
            _G = g
            Dim style As XFontStyleEx = XFontStyleEx.Regular
            If font.Bold Then style = style Or XFontStyleEx.Bold
            If font.Italic Then style = style Or XFontStyleEx.Italic
            _Font = New XFont(font.FontFamily.Name, font.SizeInPoints, style)
            _Ascent = font.SizeInPoints
        End Sub

        Public Sub DrawText(ByVal text As String, ByVal x As Single, ByVal y As Single) Implements IPageCanvas.DrawText
            _G.DrawString(text, _Font, XBrushes.Black, x * 0.72, y * 0.72 + _Ascent)
        End Sub

        Public Sub DrawImage(ByVal image As Image, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single) Implements IPageCanvas.DrawImage
            Using ms As New System.IO.MemoryStream(image.Data)
                _G.DrawImage(XImage.FromStream(ms), x * 0.72, y * 0.72, width * 0.72, height * 0.72)
            End Using
        End Sub

        Public Sub DrawRectangle(ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single) Implements IPageCanvas.DrawRectangle
            _G.DrawRectangle(XPens.Gray, x * 0.72, y * 0.72, width * 0.72, height * 0.72)
        End Sub

        Public Function MeasureText(ByVal text As String) As Single Implements IPageCanvas.MeasureText
            If text.Length = 0 Then Return 0
            Return CSng(_G.MeasureString(text, _Font).Width / 0.72)
        End Function
    End Class

    ' Finds TrueType files for PDFsharp: by family and style in the system font folders, with
    ' DejaVu Sans (or any TrueType font found) for a family that has no file here.
    Friend Class FontFiles
        Implements IFontResolver

        Private Shared _Files As Dictionary(Of String, String)

        Private Shared Function Key(ByVal name As String) As String
            Return name.ToLowerInvariant.Replace(" ", "").Replace("-", "").Replace("_", "")
        End Function

        Private Shared Function Files() As Dictionary(Of String, String)
            If _Files Is Nothing Then
                Dim found As New Dictionary(Of String, String)
                Dim dirs As New List(Of String) From {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts", _
                    System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts")}
                For Each d As String In dirs
                    If String.IsNullOrEmpty(d) OrElse Not System.IO.Directory.Exists(d) Then Continue For
                    For Each f As String In System.IO.Directory.GetFiles(d, "*.ttf", System.IO.SearchOption.AllDirectories)
                        Dim k As String = Key(System.IO.Path.GetFileNameWithoutExtension(f))
                        If Not found.ContainsKey(k) Then found(k) = f
                    Next
                Next
                _Files = found
            End If
            Return _Files
        End Function

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim styles As New List(Of String)
            If isBold AndAlso isItalic Then
                styles.AddRange(New String() {"bolditalic", "boldoblique", "z"})
            ElseIf isBold Then
                styles.AddRange(New String() {"bold", "bd", "b"})
            ElseIf isItalic Then
                styles.AddRange(New String() {"italic", "oblique", "i"})
            Else
                styles.AddRange(New String() {"", "regular", "book"})
            End If
            Dim families As New List(Of String) From {familyName}
            If Key(familyName) = "arial" OrElse Key(familyName) = "helvetica" Then families.Add("LiberationSans")
            If Key(familyName) = "timesnewroman" Then families.Add("LiberationSerif")
            If Key(familyName) = "couriernew" Then families.Add("LiberationMono")
            families.Add("DejaVuSans")
            For Each family As String In families
                For Each style As String In styles
                    Dim k As String = Key(family) & style
                    If Files().ContainsKey(k) Then Return New FontResolverInfo(Files()(k))
                Next
            Next
            For Each family As String In families
                If Files().ContainsKey(Key(family)) Then Return New FontResolverInfo(Files()(Key(family)), isBold, isItalic)
            Next
            For Each f As String In Files().Values
                Return New FontResolverInfo(f, isBold, isItalic)
            Next
            Return Nothing
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes(faceName)
        End Function
    End Class

    Friend Module PdfExport
        Private _FontsSet As Boolean

        ' Writes every page of the control as a PDF file.
        Public Function Write(ByVal tc As TextControl) As Byte()
            If Not _FontsSet Then
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New FontFiles
                _FontsSet = True
            End If
            Dim renderer As New PageRenderer(tc)
            Using doc As New PdfDocument
                ' uncompressed: the deflate streams made under Mono carry bad checksums
                doc.Options.NoCompression = True
                doc.Options.CompressContentStreams = False
                For page As Integer = 1 To renderer.PageCount
                    Dim p As PdfPage = doc.AddPage
                    p.Width = XUnit.FromPoint(renderer.PageSize.Width * 0.72)
                    p.Height = XUnit.FromPoint(renderer.PageSize.Height * 0.72)
                    Using g As XGraphics = XGraphics.FromPdfPage(p)
                        renderer.DrawPage(page, New PdfCanvas(g, renderer.Font))
                    End Using
                Next
                Using ms As New System.IO.MemoryStream
                    doc.Save(ms, False)
                    Return ms.ToArray
                End Using
            End Using
        End Function
    End Module

End Namespace
