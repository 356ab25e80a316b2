' Stand-in for TX Text Control .NET: reading and writing documents. The stand-in's own formats
' (InternalFormat, InternalUnicodeFormat, binary InternalFormat) are an XML file holding the page
' setup, the RTF of the main text and of each header and footer, the paragraph alignments, indents
' and tab stops, and the places of text fields, page number fields, tables, images, text frames
' and highlights. RTF and MSWord are written as RTF.
Imports System.Xml

Namespace TXTextControl

    ''' <summary>
    ''' Saves and loads a TextControl's content by stream type: the internal formats go through an
    ''' XML writer and reader, RTF and Word go through the RTF of each part, and on load each saved
    ''' range is put back where its saved text is found. Unlike TX Text Control, where the internal
    ''' formats and MSWord are binary formats, this stub writes text only, and a Word file given to
    ''' it may be one of its own XML documents.
    ''' </summary>
    Friend Module DocumentFile
        Private Const RootName As String = "TXStandInDocument"

#Region " Save "

        Public Function SaveDocument(ByVal tc As TextControl, ByVal type As StreamType, ByVal settings As SaveSettings) As Byte()
            Select Case type
                Case StreamType.InternalFormat, StreamType.InternalUnicodeFormat
                    Return SaveInternal(tc, settings)
                Case StreamType.RichTextFormat, StreamType.MSWord
                    Return System.Text.Encoding.UTF8.GetBytes(RtfOf(tc.Body))
                Case StreamType.PlainText
                    Return System.Text.Encoding.UTF8.GetBytes(tc.Body.Text.Replace(ControlChars.Lf, ControlChars.CrLf))
                Case StreamType.AdobePDF
                    Return PdfExport.Write(tc)
                Case Else
                    ' Other stream types, such as HTML, throw NotSupportedException in this stub,
                    ' while TX Text Control saves them.
                    Throw New NotSupportedException("Unsupported stream type " & type.ToString)
            End Select
        End Function

        Private Function SaveInternal(ByVal tc As TextControl, ByVal settings As SaveSettings) As Byte()
            Using ms As New IO.MemoryStream
                Dim ws As New XmlWriterSettings
                ws.Encoding = New System.Text.UTF8Encoding(False)
                ws.Indent = True
                ws.CheckCharacters = False ' a page break (form feed) is written as &#xC;
                Using w As XmlWriter = XmlWriter.Create(ms, ws)
                    w.WriteStartElement(RootName)
                    w.WriteAttributeString("version", "1")
                    w.WriteStartElement("Page")
                    w.WriteAttributeString("width", tc.PageSize.Width.ToString)
                    w.WriteAttributeString("height", tc.PageSize.Height.ToString)
                    w.WriteAttributeString("left", XmlConvert.ToString(tc.PageMargins.Left))
                    w.WriteAttributeString("top", XmlConvert.ToString(tc.PageMargins.Top))
                    w.WriteAttributeString("right", XmlConvert.ToString(tc.PageMargins.Right))
                    w.WriteAttributeString("bottom", XmlConvert.ToString(tc.PageMargins.Bottom))
                    w.WriteEndElement()
                    WritePart(w, tc.Body, "Body", Nothing)
                    For Each hf As HeaderFooter In tc.HeadersAndFooters
                        WritePart(w, hf.Part, "HeaderFooter", hf)
                    Next
                    w.WriteEndElement()
                End Using
                Return ms.ToArray
            End Using
        End Function

        Private Sub WritePart(ByVal w As XmlWriter, ByVal part As TextPart, ByVal kind As String, ByVal hf As HeaderFooter)
            w.WriteStartElement("Part")
            w.WriteAttributeString("kind", kind)
            If hf IsNot Nothing Then
                w.WriteAttributeString("type", CInt(hf.Type).ToString)
                w.WriteAttributeString("distance", hf.Distance.ToString)
            End If
            w.WriteElementString("Rtf", RtfOf(part))
            w.WriteElementString("Text", part.Text)
            w.WriteElementString("Alignments", part.Alignments)
            w.WriteElementString("Paragraphs", part.ParagraphFormats)
            For Each r As TrackedRange In part.Ranges
                If TypeOf r.Item Is TextField Then
                    Dim f As TextField = DirectCast(r.Item, TextField)
                    w.WriteStartElement("Field")
                    WriteRange(w, r)
                    w.WriteAttributeString("name", f.Name)
                    w.WriteAttributeString("id", f.ID.ToString)
                    w.WriteAttributeString("editable", XmlConvert.ToString(f.Editable))
                    w.WriteAttributeString("deleteable", XmlConvert.ToString(f.Deleteable))
                    w.WriteAttributeString("doubled", XmlConvert.ToString(f.DoubledInputPosition))
                    w.WriteAttributeString("showActivated", XmlConvert.ToString(f.ShowActivated))
                    w.WriteEndElement()
                ElseIf TypeOf r.Item Is PageNumberField Then
                    Dim f As PageNumberField = DirectCast(r.Item, PageNumberField)
                    w.WriteStartElement("PageNumber")
                    WriteRange(w, r)
                    w.WriteAttributeString("startNumber", f.StartNumber.ToString)
                    w.WriteAttributeString("format", CInt(f.NumberFormat).ToString)
                    w.WriteEndElement()
                ElseIf TypeOf r.Item Is Table Then
                    w.WriteStartElement("Table")
                    WriteRange(w, r)
                    w.WriteAttributeString("columns", String.Join(",", DirectCast(r.Item, Table).ColumnWidths))
                    w.WriteEndElement()
                ElseIf TypeOf r.Item Is Image Then
                    Dim im As Image = DirectCast(r.Item, Image)
                    w.WriteStartElement("Image")
                    WriteRange(w, r)
                    w.WriteAttributeString("width", im.Size.Width.ToString)
                    w.WriteAttributeString("height", im.Size.Height.ToString)
                    w.WriteString(Convert.ToBase64String(im.Data))
                    w.WriteEndElement()
                ElseIf TypeOf r.Item Is TextFrame Then
                    Dim fr As TextFrame = DirectCast(r.Item, TextFrame)
                    w.WriteStartElement("Frame")
                    WriteRange(w, r)
                    w.WriteAttributeString("width", fr.Size.Width.ToString)
                    w.WriteAttributeString("height", fr.Size.Height.ToString)
                    w.WriteAttributeString("border", fr.BorderWidth.ToString)
                    w.WriteEndElement()
                ElseIf TypeOf r.Item Is Highlight Then
                    w.WriteStartElement("Highlight")
                    WriteRange(w, r)
                    w.WriteAttributeString("color", DirectCast(r.Item, Highlight).Color.ToArgb.ToString)
                    w.WriteEndElement()
                End If
            Next
            w.WriteEndElement()
        End Sub

        ' The RTF of a part as readers take it back, with the font sizes (\fs, in half points) at their
        ' real size: the body box holds the fonts at the zoom.
        Public Function RtfOf(ByVal part As TextPart) As String
            Dim zoom As Single = part.Box.ZoomFactor
            Dim runs As SortedList(Of Integer, Font) = If(zoom = 1, Nothing, part.FontRuns)
            Return WalkRtf(part.Box.Rtf, part.Box.Text, Function(word, p)
                                                             If runs Is Nothing OrElse Not word.StartsWith("\fs") Then Return word
                                                             Dim size As Double = CInt(word.Substring(3).Trim) / 2 / zoom
                                                             If runs.ContainsKey(p) Then size = runs(p).SizeInPoints / zoom
                                                             Return "\fs" & Math.Floor(size * 2 + 0.01) & " "
                                                         End Function)
        End Function

        ' Walks RTF as Mono's RichTextBox writes it along the text it was written from. Mono writes each
        ' character past U+007F as \' and its whole hex code (\'2022 for a bullet; \\'2022 in a run
        ' that has a backslash), which a reader takes as one byte and text: those are written as \uN?.
        ' Each control word of the text is passed to edit with its position in the text, and what edit
        ' gives is written for it.
        Public Function WalkRtf(ByVal rtf As String, ByVal text As String, ByVal edit As Func(Of String, Integer, String)) As String
            Dim result As New System.Text.StringBuilder(rtf.Length)
            Dim depth As Integer = 0 ' the text is in the outer group; font and colour tables are inside it
            Dim p As Integer = 0 ' position in the text
            Dim i As Integer = 0
            While i < rtf.Length
                Dim c As Char = rtf(i)
                Dim [end] As Integer = i + 1
                Dim counts As Boolean = True ' the token is a character of the text
                If c = "{"c OrElse c = "}"c Then
                    depth += If(c = "{"c, 1, -1)
                    counts = False
                ElseIf c = ControlChars.Cr OrElse c = ControlChars.Lf Then
                    counts = False
                ElseIf c = "\"c AndAlso i + 1 < rtf.Length AndAlso Char.IsLetter(rtf(i + 1)) Then
                    ' a control word: letters, a number, a space ending it
                    While [end] < rtf.Length AndAlso Char.IsLetter(rtf([end]))
                        [end] += 1
                    End While
                    If [end] < rtf.Length AndAlso rtf([end]) = "-"c Then [end] += 1
                    While [end] < rtf.Length AndAlso Char.IsDigit(rtf([end]))
                        [end] += 1
                    End While
                    If [end] < rtf.Length AndAlso rtf([end]) = " "c Then [end] += 1
                    Dim word As String = rtf.Substring(i, [end] - i)
                    counts = IsCharacter(word)
                    If depth = 1 Then
                        result.Append(edit(word, p))
                        If counts Then p += 1
                        i = [end]
                        Continue While
                    End If
                ElseIf c = "\"c Then
                    Dim code As Integer = If(depth = 1 AndAlso p < text.Length, AscW(text(p)), 0)
                    Dim hexAt As Integer = -1
                    If String.CompareOrdinal(rtf, i, "\'", 0, 2) = 0 Then
                        hexAt = i + 2
                    ElseIf String.CompareOrdinal(rtf, i, "\\'", 0, 3) = 0 Then
                        hexAt = i + 3
                    End If
                    If code > &H7F AndAlso hexAt > 0 AndAlso String.Compare(rtf, hexAt, Hex(code), 0, Hex(code).Length, StringComparison.OrdinalIgnoreCase) = 0 Then
                        ' \u takes a signed 16-bit number
                        result.Append("\u" & If(code > &H7FFF, code - &H10000, code) & "?")
                        i = hexAt + Hex(code).Length
                        p += 1
                        Continue While
                    End If
                    [end] = If(hexAt = i + 2, i + 4, i + 2)
                End If
                If counts AndAlso depth = 1 Then p += 1
                result.Append(rtf, i, Math.Min([end], rtf.Length) - i)
                i = [end]
            End While
            Return result.ToString
        End Function

        ' A control word that stands for a character of the text.
        Public Function IsCharacter(ByVal word As String) As Boolean
            Dim name As String = word.TrimEnd(" "c)
            Return name = "\par" OrElse name = "\tab" OrElse name = "\line"
        End Function

        Private Sub WriteRange(ByVal w As XmlWriter, ByVal r As TrackedRange)
            w.WriteAttributeString("start", r.Start.ToString)
            w.WriteAttributeString("length", r.Length.ToString)
            w.WriteAttributeString("text", r.Part.Text.Substring(r.Start, Math.Min(r.Length, r.Part.Text.Length - r.Start)))
        End Sub

#End Region

#Region " Load "

        Private Function ParseInternal(ByVal data As Byte()) As XmlElement
            If data Is Nothing OrElse data.Length = 0 Then Throw New IO.InvalidDataException("The document is empty.")
            Dim doc As New XmlDocument
            Using ms As New IO.MemoryStream(data)
                doc.Load(XmlReader.Create(ms, New XmlReaderSettings With {.CheckCharacters = False}))
            End Using
            If doc.DocumentElement Is Nothing OrElse doc.DocumentElement.Name <> RootName Then
                Throw New IO.InvalidDataException("The data is not a document of this format.")
            End If
            Return doc.DocumentElement
        End Function

        ' A Word document may also be one of this stand-in's own documents (they are saved as .doc).
        Private Function IsInternal(ByVal data As Byte()) As Boolean
            Dim text As String = System.Text.Encoding.UTF8.GetString(data, 0, Math.Min(data.Length, 200)).TrimStart(ChrW(&HFEFF), " "c, ControlChars.Cr, ControlChars.Lf)
            Return text.StartsWith("<") AndAlso text.Contains(RootName)
        End Function

        Private Function RtfText(ByVal data As Byte()) As String
            Dim text As String = System.Text.Encoding.UTF8.GetString(data)
            If Not text.TrimStart.StartsWith("{\rtf") Then Throw New IO.InvalidDataException("The data is not RTF.")
            Return text
        End Function

        Public Sub LoadDocument(ByVal tc As TextControl, ByVal data As Byte(), ByVal type As StreamType, ByVal settings As LoadSettings)
            Select Case type
                Case StreamType.InternalFormat, StreamType.InternalUnicodeFormat
                    Dim root As XmlElement = ParseInternal(data)
                    tc.Batch(Sub() LoadInternal(tc, root, settings))
                Case StreamType.RichTextFormat, StreamType.MSWord
                    If type = StreamType.MSWord AndAlso IsInternal(data) Then
                        LoadDocument(tc, data, StreamType.InternalUnicodeFormat, settings)
                        Exit Sub
                    End If
                    Dim rtf As String = RtfText(data)
                    tc.Batch(Sub()
                                 tc.ResetContents()
                                 tc.Body.SetContent(rtf, Nothing)
                                 tc.PartChanged(tc.Body)
                             End Sub)
                    settings.PageSize = tc.PageSize
                    settings.PageMargins = tc.PageMargins.Copy
                Case StreamType.PlainText
                    Dim text As String = System.Text.Encoding.UTF8.GetString(data).Replace(ControlChars.CrLf, ControlChars.Lf)
                    tc.Batch(Sub()
                                 tc.ResetContents()
                                 tc.Body.SetContent(Nothing, text)
                                 tc.PartChanged(tc.Body)
                             End Sub)
                    settings.PageSize = tc.PageSize
                    settings.PageMargins = tc.PageMargins.Copy
                Case Else
                    ' Other stream types, such as HTML, cannot be loaded in this stub, while TX
                    ' Text Control loads them.
                    Throw New NotSupportedException("Documents of type " & type.ToString & " cannot be loaded.")
            End Select
            tc.Body.Box.ClearUndo()
        End Sub

        Private Sub LoadInternal(ByVal tc As TextControl, ByVal root As XmlElement, ByVal settings As LoadSettings)
            Dim page As XmlElement = CType(root.SelectSingleNode("Page"), XmlElement)
            Dim size As Size = TextControl.DefaultPageSize
            Dim margins As New PageMargins
            If page IsNot Nothing Then
                size = New Size(CInt(page.GetAttribute("width")), CInt(page.GetAttribute("height")))
                margins = New PageMargins(XmlConvert.ToDouble(page.GetAttribute("left")), XmlConvert.ToDouble(page.GetAttribute("top")), _
                    XmlConvert.ToDouble(page.GetAttribute("right")), XmlConvert.ToDouble(page.GetAttribute("bottom")))
            End If
            tc.ResetContents()
            tc.SetPageSettings(size, margins)
            For Each el As XmlElement In root.SelectNodes("Part")
                If el.GetAttribute("kind") = "HeaderFooter" Then
                    Dim hf As New HeaderFooter(tc, CType(CInt(el.GetAttribute("type")), HeaderFooterType))
                    hf.Distance = CInt(el.GetAttribute("distance"))
                    tc.HeadersAndFooters.AddLoaded(hf)
                    LoadPart(hf.Part, el, 0, True)
                Else
                    LoadPart(tc.Body, el, 0, True)
                End If
            Next
            tc.PartChanged(tc.Body)
            settings.PageSize = size
            settings.PageMargins = margins
        End Sub

        ' Fills a part (whole = True) or inserts into it at the selection, then places the ranges.
        Private Sub LoadPart(ByVal part As TextPart, ByVal el As XmlElement, ByVal offset As Integer, ByVal whole As Boolean)
            Dim rtfNode As XmlNode = el.SelectSingleNode("Rtf")
            Dim textNode As XmlNode = el.SelectSingleNode("Text")
            Dim rtf As String = If(rtfNode Is Nothing, String.Empty, rtfNode.InnerText)
            Dim plain As String = If(textNode Is Nothing, String.Empty, textNode.InnerText)
            If whole Then
                part.SetContent(rtf, plain)
                If plain.Length > 0 AndAlso part.Text.Length = 0 Then
                    ' the RTF gave no text back: keep the text, lose the formatting
                    part.SetContent(Nothing, plain)
                End If
                MendLineBreaks(part, plain)
                Dim alignments As XmlNode = el.SelectSingleNode("Alignments")
                If alignments IsNot Nothing Then part.Alignments = alignments.InnerText
                Dim paragraphs As XmlNode = el.SelectSingleNode("Paragraphs")
                If paragraphs IsNot Nothing Then part.ParagraphFormats = paragraphs.InnerText
            Else
                If rtf.Length > 0 Then
                    part.InsertRtf(offset, part.Box.SelectionLength, rtf)
                Else
                    part.ReplaceRange(offset, part.Box.SelectionLength, plain)
                End If
            End If
            Dim text As String = part.Text
            Dim selStart As Integer = part.Box.SelectionStart, selLength As Integer = part.Box.SelectionLength
            For Each child As XmlNode In el.ChildNodes
                Dim r As XmlElement = TryCast(child, XmlElement)
                If r Is Nothing OrElse Not r.HasAttribute("start") Then Continue For
                Dim start As Integer = offset + CInt(r.GetAttribute("start"))
                Dim length As Integer = CInt(r.GetAttribute("length"))
                start = Fit(text, start, length, r.GetAttribute("text"))
                If start < 0 Then Continue For
                Dim range As TrackedRange = Nothing
                Select Case r.Name
                    Case "Field"
                        Dim f As New TextField
                        f.Name = r.GetAttribute("name")
                        f.ID = CInt(r.GetAttribute("id"))
                        f.Editable = XmlConvert.ToBoolean(r.GetAttribute("editable"))
                        f.Deleteable = XmlConvert.ToBoolean(r.GetAttribute("deleteable"))
                        f.DoubledInputPosition = XmlConvert.ToBoolean(r.GetAttribute("doubled"))
                        f.ShowActivated = XmlConvert.ToBoolean(r.GetAttribute("showActivated"))
                        range = f.Range
                    Case "PageNumber"
                        range = New PageNumberField(CInt(r.GetAttribute("startNumber")), CType(CInt(r.GetAttribute("format")), NumberFormat)).Range
                    Case "Table"
                        Dim t As New Table
                        For Each w As String In r.GetAttribute("columns").Split(","c)
                            If w.Length > 0 Then t.ColumnWidths.Add(CInt(w))
                        Next
                        range = t.Range
                    Case "Image"
                        range = New Image(Convert.FromBase64String(r.InnerText), New Size(CInt(r.GetAttribute("width")), CInt(r.GetAttribute("height")))).Range
                    Case "Frame"
                        Dim fr As New TextFrame(New Size(CInt(r.GetAttribute("width")), CInt(r.GetAttribute("height"))))
                        fr.BorderWidth = CInt(r.GetAttribute("border"))
                        range = fr.Range
                    Case "Highlight"
                        range = New Highlight(Color.FromArgb(CInt(r.GetAttribute("color")))).Range
                        part.Box.Select(start, length)
                        part.Box.SelectionBackColor = DirectCast(range.Item, Highlight).Color
                End Select
                If range Is Nothing Then Continue For
                range.Start = start
                range.Length = length
                part.Attach(range)
                If TypeOf range.Item Is Table Then
                    Dim t As Table = DirectCast(range.Item, Table)
                    While t.ColumnWidths.Count < t.ColumnCount
                        t.ColumnWidths.Add(1440)
                    End While
                End If
            Next
            part.Box.Select(selStart, selLength)
        End Sub

        ' Mono's RTF writer leaves out the paragraph marks of lines that came in as RTF (an inserted
        ' file), so the loaded text can lack line breaks the saved text has: where it differs from
        ' the saved text in line breaks only, they are put back (or taken out) one by one.
        Private Sub MendLineBreaks(ByVal part As TextPart, ByVal plain As String)
            Dim text As String = part.Text
            If text = plain OrElse text.Replace(ControlChars.Lf, "") <> plain.Replace(ControlChars.Lf, "") Then Exit Sub
            Dim i As Integer = 0
            While i < Math.Max(text.Length, plain.Length)
                If i < text.Length AndAlso i < plain.Length AndAlso text(i) = plain(i) Then
                    i += 1
                ElseIf i < plain.Length AndAlso plain(i) = ControlChars.Lf Then
                    part.ReplaceRange(i, 0, ControlChars.Lf)
                    text = part.Text
                Else
                    part.ReplaceRange(i, 1, String.Empty)
                    text = part.Text
                End If
            End While
        End Sub

        ' Where a saved range really is in the loaded text: its place, or the nearest place holding
        ' its text; -1 when the text is gone.
        Private Function Fit(ByVal text As String, ByVal start As Integer, ByVal length As Integer, ByVal expected As String) As Integer
            If start >= 0 AndAlso start + length <= text.Length AndAlso text.Substring(start, length) = expected Then Return start
            If expected.Length = 0 Then Return If(start >= 0, Math.Min(start, text.Length), -1)
            Dim best As Integer = -1
            Dim i As Integer = text.IndexOf(expected, StringComparison.Ordinal)
            While i >= 0
                If best < 0 OrElse Math.Abs(i - start) < Math.Abs(best - start) Then best = i
                i = text.IndexOf(expected, i + 1, StringComparison.Ordinal)
            End While
            Return best
        End Function

        ' Selection.Load: inserts a file at the selection of a part, with its fields and ranges.
        Public Sub InsertFile(ByVal part As TextPart, ByVal data As Byte(), ByVal type As StreamType)
            Dim offset As Integer = part.Box.SelectionStart
            Select Case type
                Case StreamType.InternalFormat, StreamType.InternalUnicodeFormat
                    Dim root As XmlElement = ParseInternal(data)
                    Dim body As XmlElement = Nothing
                    For Each el As XmlElement In root.SelectNodes("Part")
                        If el.GetAttribute("kind") = "Body" Then body = el
                    Next
                    If body Is Nothing Then Exit Sub
                    part.Owner.Batch(Sub() LoadPart(part, body, offset, False))
                Case StreamType.RichTextFormat, StreamType.MSWord
                    Dim rtf As String = RtfText(data)
                    part.Owner.Batch(Sub() part.InsertRtf(offset, part.Box.SelectionLength, rtf))
                Case StreamType.PlainText
                    Dim text As String = System.Text.Encoding.UTF8.GetString(data).Replace(ControlChars.CrLf, ControlChars.Lf)
                    part.Owner.Batch(Sub() part.ReplaceRange(offset, part.Box.SelectionLength, text))
                Case Else
                    Throw New NotSupportedException("Documents of type " & type.ToString & " cannot be inserted.")
            End Select
        End Sub

#End Region

    End Module

End Namespace
