' Stand-in for Keyoti RapidSpell / Thesaurus: the word lists behind them. Spelling is handed to
' WeCantSpell.Hunspell with the Debian dictionary (hunspell-en-us), synonyms are read from the
' MyThes files of mythes-en-us. Files beside Keyoti.dll are used before the system ones.
Namespace Keyoti

    Friend Module Dictionaries
        Private _Words As WeCantSpell.Hunspell.WordList
        Private _ThesaurusIndex As Dictionary(Of String, Long)
        Private _ThesaurusData As String

        Private Function pFindFile(ByVal name As String, ByVal systemFolder As String) As String
            Dim local As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
            If IO.File.Exists(local) Then Return local
            Return IO.Path.Combine(systemFolder, name)
        End Function

        Public ReadOnly Property Words() As WeCantSpell.Hunspell.WordList
            Get
                If _Words Is Nothing Then
                    _Words = WeCantSpell.Hunspell.WordList.CreateFromFiles( _
                        pFindFile("en_US.dic", "/usr/share/hunspell"), pFindFile("en_US.aff", "/usr/share/hunspell"))
                End If
                Return _Words
            End Get
        End Property

        ' Splits text into words: letters, digits and inner apostrophes. With ignoreXml, text
        ' between < and > is skipped. Returns (start, length) pairs.
        Public Function FindWords(ByVal text As String, ByVal ignoreXml As Boolean) As List(Of Point)
            Dim found As New List(Of Point)
            Dim i As Integer = 0
            Do While i < text.Length
                Dim c As Char = text(i)
                If ignoreXml AndAlso c = "<"c Then
                    Dim close As Integer = text.IndexOf(">"c, i)
                    If close < 0 Then Exit Do
                    i = close + 1
                ElseIf Char.IsLetterOrDigit(c) Then
                    Dim start As Integer = i
                    Do While i < text.Length AndAlso (Char.IsLetterOrDigit(text(i)) OrElse _
                            (text(i) = "'"c AndAlso i + 1 < text.Length AndAlso Char.IsLetter(text(i + 1))))
                        i += 1
                    Loop
                    found.Add(New Point(start, i - start))
                Else
                    i += 1
                End If
            Loop
            Return found
        End Function

        ' Words with digits are not checked.
        Public Function IsMisspelt(ByVal word As String) As Boolean
            For Each c As Char In word
                If Char.IsDigit(c) Then Return False
            Next
            Return Not Words.Check(word)
        End Function

        ' MyThes: the .idx lists "word|offset" into the .dat, where "word|n" is followed by n lines
        ' "(part of speech)|synonym|synonym...". A synonym may carry a note such as "(similar term)":
        ' the word is kept without it, antonyms are left out, each word once.
        Public Function Synonyms(ByVal word As String) As List(Of String)
            Dim result As New List(Of String)
            If _ThesaurusIndex Is Nothing Then
                _ThesaurusIndex = New Dictionary(Of String, Long)(StringComparer.OrdinalIgnoreCase)
                Dim lines() As String = IO.File.ReadAllLines(pFindFile("th_en_US_v2.idx", "/usr/share/mythes"), Text.Encoding.UTF8)
                For n As Integer = 2 To lines.Length - 1
                    Dim bar As Integer = lines(n).LastIndexOf("|"c)
                    If bar > 0 Then _ThesaurusIndex(lines(n).Substring(0, bar)) = CLng(lines(n).Substring(bar + 1))
                Next
                _ThesaurusData = pFindFile("th_en_US_v2.dat", "/usr/share/mythes")
            End If
            Dim offset As Long
            If Not _ThesaurusIndex.TryGetValue(word, offset) Then Return result
            Using stream As New IO.FileStream(_ThesaurusData, IO.FileMode.Open, IO.FileAccess.Read)
                stream.Seek(offset, IO.SeekOrigin.Begin)
                Using reader As New IO.StreamReader(stream, Text.Encoding.UTF8)
                    Dim head() As String = reader.ReadLine().Split("|"c)
                    For n As Integer = 1 To CInt(head(1))
                        Dim parts() As String = reader.ReadLine().Split("|"c)
                        For p As Integer = 1 To parts.Length - 1
                            If parts(p).EndsWith(" (antonym)") Then Continue For
                            Dim note As Integer = parts(p).IndexOf(" (")
                            Dim synonym As String = If(note > 0, parts(p).Substring(0, note), parts(p))
                            If Not result.Contains(synonym) Then result.Add(synonym)
                        Next
                    Next
                End Using
            End Using
            Return result
        End Function
    End Module

End Namespace
