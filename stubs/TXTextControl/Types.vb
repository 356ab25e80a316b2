' Stand-in for TX Text Control .NET (TXTextControl namespace): enums, positions, page settings,
' load/save settings and event arguments used by the editor.
Namespace TXTextControl

    Public Enum StreamType
        PlainText = 1
        InternalFormat = 2
        RichTextFormat = 8
        MSWord = 16
        AdobePDF = 32
        InternalUnicodeFormat = 64
    End Enum

    Public Enum BinaryStreamType
        InternalFormat = 2
    End Enum

    Public Enum StringStreamType
        PlainText = 1
    End Enum

    Public Enum ViewMode
        NormalMultiPage = 1
        Normal = 2
        PageView = 3
    End Enum

    Public Enum HeaderFooterType
        Header = 1
        FirstPageHeader = 2
        Footer = 4
        FirstPageFooter = 8
        FooterFirstPage = 8
        DifferentFirstPage = 16
        DifferentOddAndEvenPages = 32
    End Enum

    Public Enum HeaderFooterStyles
        None = 0
        DifferentFirstPage = 1
    End Enum

    Public Enum ListType
        None = 0
        Bullet = 1
        Numbered = 2
        Picture = 3
    End Enum

    Public Enum ListStyle
        None = 0
    End Enum

    Public Enum NumberFormat
        ArabicNumbers = 1
        Letters = 2
        CapitalLetters = 3
        RomanNumbers = 4
        CapitalRomanNumbers = 5
    End Enum

    Public Enum FontUnderlineStyle
        None = 0
        [Single] = 1
        DoubleUnderlined = 2
        UnderlinedWords = 3
    End Enum

    Public Enum TableAddPosition
        Before = 0
        After = 1
    End Enum

    ' A position in the text: a 0-based character index, or page (1-based), line (1-based) and column (0-based).
    Public Class InputPosition
        Private _TextPosition As Integer = -1
        Private _Page As Integer = 1
        Private _Line As Integer = 1
        Private _Column As Integer

        Public Sub New(ByVal textPosition As Integer)
            _TextPosition = textPosition
        End Sub

        Public Sub New(ByVal page As Integer, ByVal line As Integer, ByVal column As Integer)
            _Page = page
            _Line = line
            _Column = column
        End Sub

        Friend Sub New(ByVal textPosition As Integer, ByVal page As Integer, ByVal line As Integer, ByVal column As Integer)
            _TextPosition = textPosition
            _Page = page
            _Line = line
            _Column = column
        End Sub

        Public ReadOnly Property TextPosition() As Integer
            Get
                Return _TextPosition
            End Get
        End Property

        Public ReadOnly Property Page() As Integer
            Get
                Return _Page
            End Get
        End Property

        Public ReadOnly Property Line() As Integer
            Get
                Return _Line
            End Get
        End Property

        Public ReadOnly Property Column() As Integer
            Get
                Return _Column
            End Get
        End Property
    End Class

    ' Page margins in 1/100 inch.
    Public Class PageMargins
        Public Property Left As Double
        Public Property Top As Double
        Public Property Right As Double
        Public Property Bottom As Double

        Public Sub New()
            Me.New(100, 100, 100, 100)
        End Sub

        Public Sub New(ByVal left As Double, ByVal top As Double, ByVal right As Double, ByVal bottom As Double)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Friend Function Copy() As PageMargins
            Return New PageMargins(Left, Top, Right, Bottom)
        End Function
    End Class

    ' Filled by TextControl.Load with what was read from the file.
    Public Class LoadSettings
        Public Property LoadedFile As String = String.Empty
        Public Property LoadedStreamType As StreamType = StreamType.InternalUnicodeFormat
        Public Property PageMargins As PageMargins = New PageMargins
        Public Property PageSize As Size = TextControl.DefaultPageSize
        Public Property DocumentTitle As String = String.Empty
    End Class

    ''' <summary>
    ''' Empty in this stub, unlike the TX Text Control SaveSettings, which carries properties such
    ''' as the document title and author that Save writes into the file.
    ''' </summary>
    Public Class SaveSettings
    End Class

    Public Class HeaderFooterEventArgs
        Inherits EventArgs

        Private _HeaderFooter As HeaderFooter

        Public Sub New(ByVal headerFooter As HeaderFooter)
            _HeaderFooter = headerFooter
        End Sub

        Public ReadOnly Property HeaderFooter() As HeaderFooter
            Get
                Return _HeaderFooter
            End Get
        End Property
    End Class

    Public Class ImageEventArgs
        Inherits EventArgs

        Private _Image As Image

        Public Sub New(ByVal image As Image)
            _Image = image
        End Sub

        Public ReadOnly Property Image() As Image
            Get
                Return _Image
            End Get
        End Property
    End Class

    Public Class TextFrameEventArgs
        Inherits EventArgs

        Private _TextFrame As TextFrame

        Public Sub New(ByVal textFrame As TextFrame)
            _TextFrame = textFrame
        End Sub

        Public ReadOnly Property TextFrame() As TextFrame
            Get
                Return _TextFrame
            End Get
        End Property
    End Class

End Namespace
