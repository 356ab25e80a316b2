' Stand-in for TX Text Control .NET: the word-processing control. The main text is a RichTextBox;
' headers and footers, text fields, tables, images and text frames are kept as ranges of it (see
' TextPart), page size and margins lay the text out in pages for the page view, printing and PDF.
Namespace TXTextControl

    Public Class TextCharCollection
        Private ReadOnly _Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            _Owner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Owner.Body.Text.Length
            End Get
        End Property
    End Class

    Public Class LineCollection
        Private ReadOnly _Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            _Owner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Owner.Pagination.Lines.Count
            End Get
        End Property
    End Class

    Public Class TextControl
        Inherits Control

        Friend Shared ReadOnly DefaultPageSize As New Size(850, 1100)

        Friend ReadOnly Body As TextPart
        Private _Active As TextPart
        Private _ActiveHeaderFooter As HeaderFooter
        Private ReadOnly _Page As Panel
        Private ReadOnly _HeadersAndFooters As HeaderFooterCollection
        Private ReadOnly _TextFields As TextFieldCollection
        Private ReadOnly _Tables As TableCollection
        Private ReadOnly _Images As ImageCollection
        Private ReadOnly _TextFrames As TextFrameCollection
        Private _PageSize As Size = DefaultPageSize
        Private _PageMargins As New PageMargins
        Private _ViewMode As ViewMode = ViewMode.PageView
        Private _ZoomFactor As Integer = 100
        Private _ButtonBar As ButtonBar
        Private _RulerBar As RulerBar
        Private _StatusBar As StatusBar
        Private _Layout As PageLayout
        Private _ChangeDepth As Integer
        Private _ChangePending As Boolean
        Private _SelectionPending As Boolean
        ' Undo and redo keep the whole document as saved before each change (RichTextBox's own undo
        ' does nothing under Mono); _Snapshot is the document as it is now.
        Private ReadOnly _Undo As New Stack(Of Byte())
        Private ReadOnly _Redo As New Stack(Of Byte())
        Private _Snapshot As Byte()
        Private _Restoring As Boolean

        ' Raised after each change of the text (the spelling checker listens to it).
        Public Event Changed As EventHandler

        Public Sub New()
            MyBase.New()
            Body = New TextPart(Me, Nothing)
            _Active = Body
            _Page = New Panel
            _Page.Dock = DockStyle.Fill
            _Page.AutoScroll = True
            _Page.Controls.Add(Body.Box)
            Controls.Add(_Page)
            _HeadersAndFooters = New HeaderFooterCollection(Me)
            _TextFields = New TextFieldCollection(Body)
            _Tables = New TableCollection(Me)
            _Images = New ImageCollection(Me)
            _TextFrames = New TextFrameCollection(Me)
            HookBox(Body.Box)
            AddHandler _Page.Resize, Sub(s, e) Relayout()
            Relayout()
            _Snapshot = Snapshot()
        End Sub

#Region " Parts, layout and change notification "

        Friend ReadOnly Property ActivePart() As TextPart
            Get
                Return _Active
            End Get
        End Property

        ' Width of the text area in 1/100 inch.
        Friend ReadOnly Property TextWidth() As Double
            Get
                Return Math.Max(100, _PageSize.Width - _PageMargins.Left - _PageMargins.Right)
            End Get
        End Property

        Friend ReadOnly Property Pagination() As PageLayout
            Get
                If _Layout Is Nothing Then _Layout = New PageLayout(Me)
                Return _Layout
            End Get
        End Property

        ' Runs a change made of several edits; Changed is raised once, after it.
        Friend Sub Batch(ByVal work As Action)
            _ChangeDepth += 1
            Try
                work()
            Finally
                _ChangeDepth -= 1
            End Try
            If _ChangeDepth > 0 Then Exit Sub
            Dim changed As Boolean = _ChangePending, moved As Boolean = _SelectionPending
            _ChangePending = False
            _SelectionPending = False
            If changed Then
                RecordUndo()
                OnChanged(EventArgs.Empty)
            End If
            If changed OrElse moved Then UpdateBars()
            If moved Then OnInputPositionChanged(EventArgs.Empty)
        End Sub

        Friend Sub PartChanged(ByVal part As TextPart)
            _Layout = Nothing
            If _ChangeDepth > 0 Then
                _ChangePending = True
                Exit Sub
            End If
            RecordUndo()
            OnChanged(EventArgs.Empty)
            UpdateBars()
        End Sub

        Friend Sub PartSelectionChanged(ByVal part As TextPart)
            If part IsNot _Active Then Exit Sub
            If _ChangeDepth > 0 Then
                _SelectionPending = True
                Exit Sub
            End If
            UpdateBars()
            OnInputPositionChanged(EventArgs.Empty)
        End Sub

        Private Sub UpdateBars()
            Try
                If _StatusBar IsNot Nothing Then _StatusBar.UpdateFrom(Me)
                If _ButtonBar IsNot Nothing Then _ButtonBar.UpdateFrom(Me)
            Catch
                ' the bars only show the state; they catch up on the next change
            End Try
        End Sub

        Private Sub Relayout()
            Dim box As RichTextBox = Body.Box
            If _ViewMode = ViewMode.PageView Then
                _Page.BackColor = SystemColors.ControlDark
                box.Dock = DockStyle.None
                Dim width As Integer = CInt(TextWidth * 0.96 * _ZoomFactor / 100)
                Dim left As Integer = Math.Max(10, (_Page.ClientSize.Width - width) \ 2)
                box.Bounds = New Rectangle(left, 10, Math.Max(50, width), Math.Max(50, _Page.ClientSize.Height - 20))
            Else
                _Page.BackColor = SystemColors.Window
                box.Dock = DockStyle.Fill
            End If
            If _RulerBar IsNot Nothing Then _RulerBar.Invalidate()
        End Sub

        Friend Function BoxLeftInRuler() As Integer
            If _ViewMode <> ViewMode.PageView Then Return 0
            Return Body.Box.Left + _Page.Left
        End Function

#End Region

#Region " Mouse, keys and drag and drop from the text boxes "

        Friend Sub HookBox(ByVal box As RichTextBox)
            box.AllowDrop = True
            AddHandler box.MouseDown, AddressOf Box_MouseDown
            AddHandler box.MouseDoubleClick, AddressOf Box_MouseDoubleClick
            AddHandler box.KeyDown, AddressOf Box_KeyDown
            AddHandler box.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler box.DragOver, AddressOf Box_DragOver
            AddHandler box.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler box.DragLeave, Sub(s, e) OnDragLeave(e)
            AddHandler box.Enter, AddressOf Box_Enter
        End Sub

        Private Function PartOf(ByVal box As Object) As TextPart
            If box Is Body.Box Then Return Body
            For Each hf As HeaderFooter In _HeadersAndFooters
                If hf.Part.Box Is box Then Return hf.Part
            Next
            Return Body
        End Function

        Private Sub Box_Enter(ByVal sender As Object, ByVal e As EventArgs)
            If sender Is Body.Box AndAlso _ActiveHeaderFooter IsNot Nothing Then
                _ActiveHeaderFooter.Deactivate()
            End If
        End Sub

        Private Sub Box_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim box As RichTextBox = DirectCast(sender, RichTextBox)
            Dim part As TextPart = PartOf(box)
            If e.Button = MouseButtons.Right Then
                Dim p As Integer = box.GetCharIndexFromPosition(e.Location)
                If p < box.SelectionStart OrElse p > box.SelectionStart + box.SelectionLength Then part.SelectRange(p, 0)
                p = CharAt(box, e.Location)
                Dim image As Image = part.ItemAt(Of Image)(p)
                If image IsNot Nothing Then
                    part.SelectRange(image.Range.Start, image.Range.Length)
                    OnImageRightClicked(New ImageEventArgs(image))
                    Exit Sub
                End If
                Dim frame As TextFrame = part.ItemAt(Of TextFrame)(p)
                If frame IsNot Nothing Then
                    OnTextFrameRightClicked(New TextFrameEventArgs(frame))
                    Exit Sub
                End If
            End If
            Dim pt As Point = PointToClient(box.PointToScreen(e.Location))
            OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, pt.X, pt.Y, e.Delta))
        End Sub

        Private Sub Box_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim box As RichTextBox = DirectCast(sender, RichTextBox)
            Dim part As TextPart = PartOf(box)
            Dim p As Integer = CharAt(box, e.Location)
            Dim image As Image = part.ItemAt(Of Image)(p)
            If image IsNot Nothing Then
                part.SelectRange(image.Range.Start, image.Range.Length)
                OnImageDoubleClicked(New ImageEventArgs(image))
                Exit Sub
            End If
            Dim frame As TextFrame = part.ItemAt(Of TextFrame)(p)
            If frame IsNot Nothing Then OnTextFrameDoubleClicked(New TextFrameEventArgs(frame))
        End Sub

        ' The character under a point: Mono's RichTextBox gives the nearest caret position, which is
        ' after the character when the point is on its right half.
        Private Shared Function CharAt(ByVal box As RichTextBox, ByVal pt As Point) As Integer
            Dim p As Integer = box.GetCharIndexFromPosition(pt)
            If p > 0 AndAlso box.GetPositionFromCharIndex(p).X > pt.X Then p -= 1
            Return p
        End Function

        ' Tab and Shift+Tab move between table cells.
        Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode <> Keys.Tab OrElse e.Control OrElse e.Alt Then Exit Sub
            Dim t As Table = _Tables.GetItem
            If t Is Nothing Then Exit Sub
            Dim row, column As Integer
            t.CellAt(t.Part.Box.SelectionStart, row, column)
            Dim columns As Integer = t.ColumnCount
            If e.Shift Then
                column -= 1
                If column < 1 Then
                    row -= 1
                    column = columns
                End If
            Else
                column += 1
                If column > columns Then
                    row += 1
                    column = 1
                End If
            End If
            If row >= 1 AndAlso row <= t.RowCount Then
                Dim start, length As Integer
                t.CellBounds(row, column, start, length)
                t.Part.SelectRange(start, length)
            End If
            e.Handled = True
            e.SuppressKeyPress = True
        End Sub

        ' While dragging over the text the caret follows the mouse, so a drop inserts there.
        Private Sub Box_DragOver(ByVal sender As Object, ByVal e As DragEventArgs)
            Dim box As RichTextBox = DirectCast(sender, RichTextBox)
            Dim pt As Point = box.PointToClient(New Point(e.X, e.Y))
            PartOf(box).SelectRange(box.GetCharIndexFromPosition(pt), 0)
            OnDragOver(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            _Active.Box.Focus()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            Body.Box.Font = ScaledFont(Font, Body.Box.ZoomFactor)
        End Sub

#End Region

#Region " Notification points (the editor overrides them) "

        Protected Overridable Sub OnChanged(ByVal e As EventArgs)
            RaiseEvent Changed(Me, e)
        End Sub

        ''' <summary>
        ''' In this stub these notification methods have empty bodies and no matching public events
        ''' are declared, so only a subclass that overrides them learns of zooming, input-position
        ''' moves, header or footer activation and image or text-frame clicks; TX Text Control
        ''' raises public events for these (Zoomed, InputPositionChanged, HeaderFooterActivated and
        ''' the like) that any code can handle.
        ''' </summary>
        Protected Overridable Sub OnZoomed(ByVal e As EventArgs)
        End Sub

        Protected Overridable Sub OnInputPositionChanged(ByVal e As EventArgs)
        End Sub

        Protected Overridable Sub OnHeaderFooterActivated(ByVal e As HeaderFooterEventArgs)
        End Sub

        Protected Overridable Sub OnHeaderFooterDeactivated(ByVal e As HeaderFooterEventArgs)
        End Sub

        Protected Overridable Sub OnImageRightClicked(ByVal e As ImageEventArgs)
        End Sub

        Protected Overridable Sub OnImageDoubleClicked(ByVal e As ImageEventArgs)
        End Sub

        Protected Overridable Sub OnTextFrameRightClicked(ByVal e As TextFrameEventArgs)
        End Sub

        Protected Overridable Sub OnTextFrameDoubleClicked(ByVal e As TextFrameEventArgs)
        End Sub

#End Region

#Region " Headers and footers "

        ' A header or footer kept from before the document was reloaded stands for the one of its type now.
        Friend Sub ActivateHeaderFooter(ByVal hf As HeaderFooter)
            hf = _HeadersAndFooters.GetItem(hf.Type)
            If hf Is Nothing OrElse _ActiveHeaderFooter Is hf Then Exit Sub
            If _ActiveHeaderFooter IsNot Nothing Then DeactivateHeaderFooter(_ActiveHeaderFooter)
            _ActiveHeaderFooter = hf
            _Active = hf.Part
            Dim box As RichTextBox = hf.Part.Box
            box.Dock = If(hf.IsFooter, DockStyle.Bottom, DockStyle.Top)
            box.Height = 80
            Controls.Add(box)
            Controls.SetChildIndex(_Page, 0)
            box.Focus()
            UpdateBars()
            OnHeaderFooterActivated(New HeaderFooterEventArgs(hf))
        End Sub

        Friend Sub DeactivateHeaderFooter(ByVal hf As HeaderFooter)
            If _ActiveHeaderFooter IsNot hf Then Exit Sub
            _ActiveHeaderFooter = Nothing
            _Active = Body
            Controls.Remove(hf.Part.Box)
            UpdateBars()
            OnHeaderFooterDeactivated(New HeaderFooterEventArgs(hf))
        End Sub

        Friend ReadOnly Property ActiveHeaderFooter() As HeaderFooter
            Get
                Return _ActiveHeaderFooter
            End Get
        End Property

#End Region

#Region " Document properties "

        Public Property Selection() As Selection
            Get
                Return New Selection(_Active)
            End Get
            Set(ByVal value As Selection)
                If value Is Nothing Then Exit Property
                _Active.SelectRange(value.Start, value.Length)
            End Set
        End Property

        Public ReadOnly Property HeadersAndFooters() As HeaderFooterCollection
            Get
                Return _HeadersAndFooters
            End Get
        End Property

        Public ReadOnly Property TextFields() As TextFieldCollection
            Get
                Return _TextFields
            End Get
        End Property

        Public ReadOnly Property Tables() As TableCollection
            Get
                Return _Tables
            End Get
        End Property

        Public ReadOnly Property Images() As ImageCollection
            Get
                Return _Images
            End Get
        End Property

        Public ReadOnly Property TextFrames() As TextFrameCollection
            Get
                Return _TextFrames
            End Get
        End Property

        Public ReadOnly Property TextChars() As TextCharCollection
            Get
                Return New TextCharCollection(Me)
            End Get
        End Property

        Public ReadOnly Property Lines() As LineCollection
            Get
                Return New LineCollection(Me)
            End Get
        End Property

        Public ReadOnly Property Pages() As Integer
            Get
                Return Pagination.PageCount
            End Get
        End Property

        ' Page size in 1/100 inch.
        Public Property PageSize() As Size
            Get
                Return _PageSize
            End Get
            Set(ByVal value As Size)
                If value.Width <= 0 OrElse value.Height <= 0 Then Exit Property
                _PageSize = value
                _Layout = Nothing
                Relayout()
                UpdateBars()
            End Set
        End Property

        ' Page margins in 1/100 inch.
        Public Property PageMargins() As PageMargins
            Get
                Return _PageMargins
            End Get
            Set(ByVal value As PageMargins)
                If value Is Nothing Then Exit Property
                _PageMargins = value.Copy
                _Layout = Nothing
                Relayout()
            End Set
        End Property

        Public Property ViewMode() As ViewMode
            Get
                Return _ViewMode
            End Get
            Set(ByVal value As ViewMode)
                _ViewMode = value
                Relayout()
            End Set
        End Property

        ' Zoom in percent.
        Public Property ZoomFactor() As Integer
            Get
                Return _ZoomFactor
            End Get
            Set(ByVal value As Integer)
                value = Math.Max(10, Math.Min(400, value))
                _ZoomFactor = value
                Body.SetZoom(CSng(value / 100))
                Relayout()
                OnZoomed(EventArgs.Empty)
            End Set
        End Property

        Public Property InputPosition() As InputPosition
            Get
                Dim box As RichTextBox = _Active.Box
                Dim p As Integer = box.SelectionStart + box.SelectionLength
                If _Active Is Body Then
                    Dim page, line, column As Integer
                    Pagination.Locate(p, page, line, column)
                    Return New InputPosition(p, page, line, column)
                End If
                Dim lineIndex As Integer = box.GetLineFromCharIndex(p)
                Return New InputPosition(p, 1, lineIndex + 1, p - box.GetFirstCharIndexFromLine(lineIndex))
            End Get
            Set(ByVal value As InputPosition)
                If value Is Nothing Then Exit Property
                If value.TextPosition >= 0 Then
                    _Active.SelectRange(value.TextPosition, 0)
                ElseIf _Active Is Body Then
                    _Active.SelectRange(Pagination.PositionOf(value.Page, value.Line, value.Column), 0)
                End If
            End Set
        End Property

        Public Property ButtonBar() As ButtonBar
            Get
                Return _ButtonBar
            End Get
            Set(ByVal value As ButtonBar)
                _ButtonBar = value
                If value IsNot Nothing Then value.Attach(Me)
            End Set
        End Property

        Public Property RulerBar() As RulerBar
            Get
                Return _RulerBar
            End Get
            Set(ByVal value As RulerBar)
                _RulerBar = value
                If value IsNot Nothing Then value.Attach(Me)
            End Set
        End Property

        Public Property StatusBar() As StatusBar
            Get
                Return _StatusBar
            End Get
            Set(ByVal value As StatusBar)
                _StatusBar = value
                If value IsNot Nothing Then value.Attach(Me)
            End Set
        End Property

#End Region

#Region " Editing "

        Public ReadOnly Property CanCopy() As Boolean
            Get
                Return _Active.Box.SelectionLength > 0
            End Get
        End Property

        Public ReadOnly Property CanPaste() As Boolean
            Get
                Try
                    Return Clipboard.ContainsText OrElse Clipboard.ContainsImage
                Catch
                    Return False
                End Try
            End Get
        End Property

        Public ReadOnly Property CanUndo() As Boolean
            Get
                Return _Undo.Count > 0
            End Get
        End Property

        Public ReadOnly Property CanRedo() As Boolean
            Get
                Return _Redo.Count > 0
            End Get
        End Property

        ''' <summary>
        ''' In this stub this gives "Typing" for every undo step, whatever the change was; TX Text
        ''' Control names the actual action waiting to be undone.
        ''' </summary>
        Public ReadOnly Property UndoActionName() As String
            Get
                Return If(CanUndo, "Typing", Nothing)
            End Get
        End Property

        Public ReadOnly Property RedoActionName() As String
            Get
                Return If(CanRedo, "Typing", Nothing)
            End Get
        End Property

        Public Sub Undo()
            If CanUndo Then Restore(_Undo.Pop, _Redo)
        End Sub

        Public Sub Redo()
            If CanRedo Then Restore(_Redo.Pop, _Undo)
        End Sub

        Private Function Snapshot() As Byte()
            Return DocumentFile.SaveDocument(Me, StreamType.InternalFormat, New SaveSettings)
        End Function

        Private Sub RecordUndo()
            If _Restoring Then Exit Sub
            Dim now As Byte() = Snapshot()
            If _Snapshot IsNot Nothing AndAlso Not now.SequenceEqual(_Snapshot) Then
                _Undo.Push(_Snapshot)
                _Redo.Clear()
            End If
            _Snapshot = now
        End Sub

        ' Puts the document back as it was; the state left goes on the other stack.
        Private Sub Restore(ByVal data As Byte(), ByVal other As Stack(Of Byte()))
            other.Push(If(_Snapshot, Snapshot()))
            Dim caret As Integer = Body.Box.SelectionStart
            If _ActiveHeaderFooter IsNot Nothing Then DeactivateHeaderFooter(_ActiveHeaderFooter)
            _Restoring = True
            Try
                DocumentFile.LoadDocument(Me, data, StreamType.InternalFormat, New LoadSettings)
            Finally
                _Restoring = False
            End Try
            _Snapshot = data
            Body.SelectRange(caret, 0)
        End Sub

        Public Sub Cut()
            _Active.Box.Cut()
        End Sub

        Public Sub Copy()
            _Active.Box.Copy()
        End Sub

        Public Sub Paste()
            _Active.Box.Paste()
        End Sub

        Public Sub ClearUndo()
            _Undo.Clear()
            _Redo.Clear()
            _Snapshot = Snapshot()
        End Sub

        Public Sub SelectAll()
            _Active.Box.SelectAll()
        End Sub

        ' Deletes the selected text.
        Public Sub Clear()
            Dim box As RichTextBox = _Active.Box
            If box.SelectionLength > 0 Then _Active.ReplaceRange(box.SelectionStart, box.SelectionLength, String.Empty)
        End Sub

        Public Function Find() As DialogResult
            Return FindReplaceForm.Run(Me, False)
        End Function

        Public Function Replace() As DialogResult
            Return FindReplaceForm.Run(Me, True)
        End Function

        Public Sub ResetAutoSize()
            Body.Box.Dock = If(_ViewMode = ViewMode.PageView, DockStyle.None, DockStyle.Fill)
            Relayout()
        End Sub

        ' Empties the document: text, fields, tables, images, headers and footers.
        Public Sub ResetContents()
            _HeadersAndFooters.RemoveAll()
            Body.SetContent(Nothing, String.Empty)
            Body.Box.Font = ScaledFont(Font, Body.Box.ZoomFactor)
            _Layout = Nothing
            PartChanged(Body)
        End Sub

        Public Sub ResetListFormat()
            Batch(Sub() Lists.Apply(_Active, Sub(m) m.Type = ListType.None))
        End Sub

        Public Sub ResetPageMargins()
            PageMargins = New PageMargins
        End Sub

        Public Sub ResetPageSize()
            PageSize = DefaultPageSize
        End Sub

        Public Sub ResetParagraphFormat()
            Dim box As RichTextBox = _Active.Box
            box.SelectionAlignment = HorizontalAlignment.Left
            box.SelectionIndent = 0
            box.SelectionRightIndent = 0
            box.SelectionHangingIndent = 0
            _Active.SetFormat(box.SelectionStart, box.SelectionLength, Sub(pf)
                                                                           pf.LeftIndent = 0
                                                                           pf.RightIndent = 0
                                                                           pf.HangingIndent = 0
                                                                       End Sub)
        End Sub

        Public Sub ResetTextBackColor()
            Dim box As RichTextBox = _Active.Box
            box.SelectionBackColor = box.BackColor
            _Active.SetHighlight(box.SelectionStart, box.SelectionLength, box.BackColor)
        End Sub

#End Region

#Region " Format dialogs "

        Public Function FontDialog() As DialogResult
            Return FormatDialogs.Font(Me)
        End Function

        Public Function ParagraphFormatDialog() As DialogResult
            Return FormatDialogs.Paragraph(Me)
        End Function

        Public Function TabDialog() As DialogResult
            Return FormatDialogs.Tabs(Me)
        End Function

        Public Function ListFormatDialog() As DialogResult
            Return FormatDialogs.ListFormat(Me)
        End Function

        Public Function FormattingStylesDialog() As DialogResult
            Return FormatDialogs.Styles(Me)
        End Function

        Public Function ImageAttributesDialog() As DialogResult
            Return FormatDialogs.ImageAttributes(Me)
        End Function

        Public Function TextFrameAttributesDialog() As DialogResult
            Return FormatDialogs.TextFrameAttributes(Me)
        End Function

        Public Function TableFormatDialog() As DialogResult
            Return FormatDialogs.TableFormat(Me)
        End Function

#End Region

#Region " Load, save and print "

        ' Loads a file; foreign content throws.
        Public Sub Load(ByVal path As String, ByVal streamType As StreamType, ByVal loadSettings As LoadSettings)
            DocumentFile.LoadDocument(Me, IO.File.ReadAllBytes(path), streamType, loadSettings)
            ClearUndo()
            loadSettings.LoadedFile = path
            loadSettings.LoadedStreamType = streamType
        End Sub

        Public Sub Load(ByVal data As Byte(), ByVal binaryStreamType As BinaryStreamType)
            DocumentFile.LoadDocument(Me, data, CType(binaryStreamType, StreamType), New LoadSettings)
            ClearUndo()
        End Sub

        Public Sub Save(ByVal path As String, ByVal streamType As StreamType)
            Save(path, streamType, New SaveSettings)
        End Sub

        Public Sub Save(ByVal path As String, ByVal streamType As StreamType, ByVal saveSettings As SaveSettings)
            IO.File.WriteAllBytes(path, DocumentFile.SaveDocument(Me, streamType, saveSettings))
        End Sub

        ' Save with a file dialog (used for the PDF export).
        Public Function Save(ByVal streamType As StreamType) As DialogResult
            Using dlg As New SaveFileDialog
                Select Case streamType
                    Case StreamType.AdobePDF
                        dlg.Filter = "Adobe PDF (*.pdf)|*.pdf"
                    Case StreamType.RichTextFormat
                        dlg.Filter = "Rich Text Format (*.rtf)|*.rtf"
                    Case StreamType.PlainText
                        dlg.Filter = "Text (*.txt)|*.txt"
                    Case StreamType.MSWord, StreamType.InternalUnicodeFormat
                        dlg.Filter = "Documents (*.doc)|*.doc"
                    Case Else
                        dlg.Filter = "All files (*.*)|*.*"
                End Select
                dlg.AddExtension = True
                dlg.OverwritePrompt = True
                If dlg.ShowDialog(TopLevelControl) <> DialogResult.OK Then Return DialogResult.Cancel
                Save(dlg.FileName, streamType)
                Return DialogResult.OK
            End Using
        End Function

        Public Sub Save(ByRef data As Byte(), ByVal binaryStreamType As BinaryStreamType)
            data = DocumentFile.SaveDocument(Me, CType(binaryStreamType, StreamType), New SaveSettings)
        End Sub

        Public Sub Save(ByRef text As String, ByVal stringStreamType As StringStreamType)
            text = System.Text.Encoding.UTF8.GetString(DocumentFile.SaveDocument(Me, CType(stringStreamType, StreamType), New SaveSettings))
        End Sub

        ' Prints the pages on the given document's printer settings.
        Public Sub Print(ByVal printDocument As Printing.PrintDocument)
            Dim renderer As New PageRenderer(Me)
            renderer.Attach(printDocument)
            Try
                printDocument.Print()
            Finally
                renderer.Detach(printDocument)
            End Try
        End Sub

        Friend Sub SetPageSettings(ByVal size As Size, ByVal margins As PageMargins)
            _PageSize = size
            _PageMargins = margins.Copy
            _Layout = Nothing
            Relayout()
        End Sub

#End Region

    End Class

End Namespace
