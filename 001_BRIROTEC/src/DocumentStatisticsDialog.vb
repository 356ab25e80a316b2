' Shows statistics for a TX Text Control document. On construction, the dialog saves the control's
' content as plain text into _Text. It then counts spaces, line feeds and words in that string and
' fills its labels from those counts plus the control's page, character and line counts. The
' snapshot is taken once, so the figures reflect the document when the dialog was built.
Imports System.Windows.Forms
Imports Keyoti.RapidSpell
Imports System.ComponentModel


Friend Class DocumentStatisticsDialog

#Region " Member Variables "
    Private _TextControl As TXTextControl.TextControl
    Private _Text As String
#End Region

#Region " Initialization "
    Public Sub New(ByVal txTextControl As TXTextControl.TextControl)
        InitializeComponent()

        ' initialize member variables
        _TextControl = txTextControl

        ' This runs after _TextControl is assigned, because pInitialize reads from it.
        pInitialize()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub pInitialize()
        ' _Text must be filled first, since every counting helper scans this string.
        _TextControl.Save(_Text, TXTextControl.StringStreamType.PlainText)

        Dim sChars As String, sSpaces, sReturns As Integer
        sSpaces = CInt(pGetSpaces())
        sReturns = CInt(pGetReturns())
        sChars = CStr(_TextControl.TextChars.Count)
        uxPages.Text = _TextControl.Pages.ToString
        uxWords.Text = pGetWords()
        ' For example, 20 characters with 2 line feeds and 3 spaces give 15 here and 18 on the
        ' next line.
        uxCharsWithout.Text = (CDbl(sChars) - sReturns - sSpaces).ToString
        uxCharsWith.Text = (CDbl(sChars) - sReturns).ToString
        ' With no line feed at all, the text still counts as one paragraph.
        uxParagraphs.Text = (sReturns + 1).ToString
        uxLines.Text = _TextControl.Lines.Count.ToString
    End Sub
#End Region

#Region " Private Implementation "
    Private Function pGetSpaces() As String
        Dim i, spaces As Integer

        For i = 0 To _Text.Length - 1
            If _Text.Chars(i) = " "c Then
                spaces += 1
            End If
        Next

        Return spaces.ToString
    End Function

    Private Function pGetReturns() As String
        Dim i, returns As Integer

        For i = 0 To _Text.Length - 1
            If _Text.Chars(i) = ControlChars.Lf Then
                returns += 1
            End If
        Next

        Return returns.ToString
    End Function

    Private Function pGetWords() As String
        Dim i, words As Integer, currChar As Char
        ' define the first character a space so that if the document begins with a word,
        ' it still is counted
        Dim prevChar As Char = " "c

        For i = 0 To _Text.Length - 1
            currChar = _Text.Chars(i)
            'if the current char isn't a space/return and the previous char is, we've found a new word
            ' also only counts if the current char isn't a control sequence.
            If Not pIsSpaceReturn(currChar) And Not pIsControlChar(currChar) AndAlso (pIsSpaceReturn(prevChar) Or prevChar = ControlChars.Tab) Then words += 1
            prevChar = currChar
        Next

        Return words.ToString

    End Function

    Private Function pIsControlChar(ByVal c As Char) As Boolean
        ' Tab, CR and LF all fall below 32, so they never start a word.
        Return (c < Chr(32))
    End Function

    Private Function pIsSpaceReturn(ByVal c As Char) As Boolean
        Return (c = ControlChars.Lf Or c = ControlChars.Cr Or c = " "c)
    End Function
#End Region

End Class
