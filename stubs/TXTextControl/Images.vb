' Stand-in for TX Text Control .NET: images and text frames placed in the text.
Namespace TXTextControl

    ' A picture in the text, one character wide; it keeps its PNG bytes for saving and printing.
    ' Mono's RichTextBox puts a picture from RTF at the start of the line (not where it is
    ' inserted) and loses it on saving, so the text holds a space for it (as for a text frame).
    Public Class Image
        Friend Const Placeholder As Char = " "c

        Friend ReadOnly Range As TrackedRange
        Friend Data As Byte()
        Private _Size As Size

        Friend Sub New(ByVal data As Byte(), ByVal size As Size)
            Range = New TrackedRange(Me)
            Range.Length = 1
            Me.Data = data
            _Size = size
        End Sub

        ' Display size in twips.
        Friend Property Size() As Size
            Get
                Return _Size
            End Get
            Set(ByVal value As Size)
                _Size = value
                If Range.Part IsNot Nothing Then Range.Part.Owner.PartChanged(Range.Part)
            End Set
        End Property

        Friend Function ToBitmap() As Bitmap
            Using ms As New IO.MemoryStream(Data)
                Return New Bitmap(New Bitmap(ms))
            End Using
        End Function

    End Class

    Public Class ImageCollection

        Private ReadOnly _Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            _Owner = owner
        End Sub

        ' The image at the input position (selected or just after the caret), or Nothing.
        Public Function GetItem() As Image
            Dim part As TextPart = _Owner.ActivePart
            Return part.ItemAt(Of Image)(part.Box.SelectionStart, part.Box.SelectionLength)
        End Function

        ' Insert Image: asks for a picture file and inserts it at the input position.
        Public Function Add() As Boolean
            Using dlg As New OpenFileDialog
                dlg.Filter = "Images (*.bmp;*.png;*.jpg;*.jpeg;*.gif;*.tif)|*.bmp;*.png;*.jpg;*.jpeg;*.gif;*.tif|All files (*.*)|*.*"
                dlg.CheckFileExists = True
                If dlg.ShowDialog(_Owner.TopLevelControl) <> DialogResult.OK Then Return False
                Return Add(dlg.FileName)
            End Using
        End Function

        Friend Function Add(ByVal fileName As String) As Boolean
            Dim data As Byte()
            Dim size As Size
            Using bmp As New Bitmap(fileName)
                Using ms As New IO.MemoryStream
                    bmp.Save(ms, Imaging.ImageFormat.Png)
                    data = ms.ToArray
                End Using
                size = New Size(CInt(bmp.Width * 1440 / Math.Max(1.0F, bmp.HorizontalResolution)), CInt(bmp.Height * 1440 / Math.Max(1.0F, bmp.VerticalResolution)))
            End Using
            Dim image As New Image(data, size)
            Dim part As TextPart = _Owner.ActivePart
            _Owner.Batch(Sub() Insert(part, image, part.Box.SelectionStart, part.Box.SelectionLength))
            Return True
        End Function

        Friend Shared Sub Insert(ByVal part As TextPart, ByVal image As Image, ByVal position As Integer, ByVal replace As Integer)
            part.ReplaceRange(position, replace, Image.Placeholder)
            image.Range.Start = position
            image.Range.Length = 1
            part.Attach(image.Range)
            part.SelectRange(position + image.Range.Length, 0)
        End Sub
    End Class

    ' A framed block of text. In this stand-in the frame's text stays in the flow of the main text,
    ' marked by a shaded background (text typed at its start goes into it); its size (in twips) is
    ' kept for laying out and printing its text inside the frame drawn around it.
    Public Class TextFrame
        Friend ReadOnly Range As TrackedRange

        Friend Size As Size
        Friend BorderWidth As Integer = 1

        Public Sub New(ByVal size As Size)
            Range = New TrackedRange(Me)
            Me.Size = size
        End Sub

    End Class

    Public Class TextFrameCollection

        Private ReadOnly _Owner As TextControl

        Friend Sub New(ByVal owner As TextControl)
            _Owner = owner
        End Sub

        Public Function GetItem() As TextFrame
            Dim part As TextPart = _Owner.Body
            Dim p As Integer = part.Box.SelectionStart
            For Each f As TextFrame In part.Items(Of TextFrame)()
                If p >= f.Range.Start AndAlso p <= f.Range.Start + f.Range.Length Then Return f
            Next
            Return Nothing
        End Function

        ' Adds the frame as a new paragraph at a text position of the main text.
        Public Function Add(ByVal textFrame As TextFrame, ByVal textPosition As Integer) As Boolean
            If textFrame Is Nothing OrElse textFrame.Range.Part IsNot Nothing Then Return False
            _Owner.Batch(Sub() Insert(textFrame, textPosition))
            Return True
        End Function

        Private Sub Insert(ByVal textFrame As TextFrame, ByVal textPosition As Integer)
            Dim part As TextPart = _Owner.Body
            Dim p As Integer = Math.Max(0, Math.Min(textPosition, part.Text.Length))
            Dim lead As String = If(p > 0 AndAlso part.Text(p - 1) <> ControlChars.Lf, ControlChars.Lf, String.Empty)
            part.ReplaceRange(p, 0, lead & " " & ControlChars.Lf)
            textFrame.Range.Start = p + lead.Length
            textFrame.Range.Length = 1
            part.Attach(textFrame.Range)
            part.SelectRange(textFrame.Range.Start, 1)
            part.Box.SelectionBackColor = Color.FromArgb(235, 240, 250)
            part.SelectRange(textFrame.Range.Start, 0)
        End Sub
    End Class

End Namespace
