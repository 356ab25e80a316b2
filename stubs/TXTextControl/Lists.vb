' Stand-in for TX Text Control .NET: bulleted and numbered lists, kept as a marker at the start of
' each paragraph of a RichTextBox and renumbered whenever a list format changes.
Imports System.Text.RegularExpressions

Namespace TXTextControl

    Friend Class ListMarker
        Public Type As ListType = ListType.None
        Public Format As NumberFormat = 0
        Public Level As Integer = 1
        Public PrefixLength As Integer

        Public Function Clone() As ListMarker
            Return DirectCast(MemberwiseClone(), ListMarker)
        End Function
    End Class

    Friend Module Lists
        Public Const Bullet As Char = ChrW(&H2022)
        Private ReadOnly MarkerPattern As New Regex("^(\t*)(" & ChrW(&H2022) & "|\d+\.|[A-Z]+\.|[a-z]+\.|[IVXLCDM]+\)|[ivxlcdm]+\))\t")

        ''' <summary>
        ''' List membership here is read from the paragraph's own text, so a paragraph that begins
        ''' with a matching marker and a tab (for example "3." then a tab) counts as a numbered
        ''' item, unlike TX Text Control, where being in a list is a paragraph format and the bullet
        ''' or number is not part of the text.
        ''' </summary>
        Public Function Parse(ByVal text As String, ByVal paraStart As Integer) As ListMarker
            Dim m As New ListMarker
            Dim paraEnd As Integer = text.IndexOf(ControlChars.Lf, paraStart)
            If paraEnd < 0 Then paraEnd = text.Length
            Dim match As Match = MarkerPattern.Match(text.Substring(paraStart, paraEnd - paraStart))
            If Not match.Success Then Return m
            m.Level = match.Groups(1).Length + 1
            m.PrefixLength = match.Length
            Dim mark As String = match.Groups(2).Value
            If mark = Bullet Then
                m.Type = ListType.Bullet
            Else
                m.Type = ListType.Numbered
                Dim body As String = mark.Substring(0, mark.Length - 1)
                If mark.EndsWith(")") Then
                    m.Format = If(Char.IsUpper(body(0)), NumberFormat.CapitalRomanNumbers, NumberFormat.RomanNumbers)
                ElseIf Char.IsDigit(body(0)) Then
                    m.Format = NumberFormat.ArabicNumbers
                Else
                    m.Format = If(Char.IsUpper(body(0)), NumberFormat.CapitalLetters, NumberFormat.Letters)
                End If
            End If
            Return m
        End Function

        Private Function ParagraphStart(ByVal text As String, ByVal position As Integer) As Integer
            If position <= 0 Then Return 0
            Return text.LastIndexOf(ControlChars.Lf, Math.Min(position, text.Length) - 1) + 1
        End Function

        Public Function MarkerAt(ByVal part As TextPart, ByVal position As Integer) As ListMarker
            Dim text As String = part.Text
            Return Parse(text, ParagraphStart(text, position))
        End Function

        Public Function FormatNumber(ByVal n As Integer, ByVal format As NumberFormat) As String
            Select Case format
                Case NumberFormat.Letters, NumberFormat.CapitalLetters
                    Dim s As String = String.Empty
                    Dim k As Integer = n
                    While k > 0
                        k -= 1
                        s = ChrW(AscW("a"c) + (k Mod 26)) & s
                        k \= 26
                    End While
                    Return If(format = NumberFormat.CapitalLetters, s.ToUpperInvariant & ".", s & ".")
                Case NumberFormat.RomanNumbers, NumberFormat.CapitalRomanNumbers
                    Dim values() As Integer = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
                    Dim names() As String = {"m", "cm", "d", "cd", "c", "xc", "l", "xl", "x", "ix", "v", "iv", "i"}
                    Dim s As String = String.Empty
                    Dim k As Integer = n
                    For i As Integer = 0 To values.Length - 1
                        While k >= values(i)
                            s &= names(i)
                            k -= values(i)
                        End While
                    Next
                    Return If(format = NumberFormat.CapitalRomanNumbers, s.ToUpperInvariant & ")", s & ")")
                Case Else
                    Return n.ToString & "."
            End Select
        End Function

        ' Changes the list marker of every paragraph the selection touches, then renumbers the part.
        Public Sub Apply(ByVal part As TextPart, ByVal change As Action(Of ListMarker))
            Dim text As String = part.Text
            Dim selStart As Integer = part.Box.SelectionStart
            Dim selEnd As Integer = selStart + part.Box.SelectionLength
            Dim starts As New List(Of Integer)
            starts.Add(0)
            For i As Integer = 0 To text.Length - 1
                If text(i) = ControlChars.Lf Then starts.Add(i + 1)
            Next
            Dim markers As New List(Of ListMarker)
            Dim wanted As New List(Of ListMarker)
            Dim firstSel As Integer = -1, lastSel As Integer = -1
            For i As Integer = 0 To starts.Count - 1
                Dim m As ListMarker = Parse(text, starts(i))
                markers.Add(m)
                Dim paraEnd As Integer = If(i + 1 < starts.Count, starts(i + 1) - 1, text.Length)
                Dim w As ListMarker = m.Clone
                If paraEnd >= selStart AndAlso starts(i) <= selEnd AndAlso (starts(i) < selEnd OrElse selEnd = selStart OrElse starts(i) = selStart) Then
                    If firstSel < 0 Then firstSel = i
                    lastSel = i
                    change(w)
                    If w.Type = ListType.Bullet Then w.Format = 0
                End If
                wanted.Add(w)
            Next
            ' renumber: counters per level, reset by a paragraph outside a list
            Dim counters(10) As Integer
            Dim prefixes As New List(Of String)
            For i As Integer = 0 To wanted.Count - 1
                Dim w As ListMarker = wanted(i)
                If w.Type = ListType.None Then
                    Array.Clear(counters, 0, counters.Length)
                    prefixes.Add(String.Empty)
                Else
                    For l As Integer = w.Level + 1 To 10
                        counters(l) = 0
                    Next
                    Dim mark As String
                    If w.Type = ListType.Numbered Then
                        counters(w.Level) += 1
                        mark = FormatNumber(counters(w.Level), If(w.Format = 0, NumberFormat.ArabicNumbers, w.Format))
                    Else
                        mark = Bullet
                    End If
                    prefixes.Add(New String(ControlChars.Tab, w.Level - 1) & mark & ControlChars.Tab)
                End If
            Next
            Dim newSelStart As Integer = selStart, newSelEnd As Integer = selEnd
            For i As Integer = wanted.Count - 1 To 0 Step -1
                Dim oldPrefix As String = text.Substring(starts(i), markers(i).PrefixLength)
                If oldPrefix <> prefixes(i) Then
                    part.ReplaceRange(starts(i), markers(i).PrefixLength, prefixes(i))
                    Dim delta As Integer = prefixes(i).Length - markers(i).PrefixLength
                    If starts(i) <= newSelStart Then newSelStart = Math.Max(starts(i), newSelStart + delta)
                    If starts(i) <= newSelEnd Then newSelEnd = Math.Max(starts(i), newSelEnd + delta)
                End If
            Next
            If firstSel >= 0 AndAlso selStart = selEnd Then newSelEnd = newSelStart
            part.SelectRange(newSelStart, Math.Max(0, newSelEnd - newSelStart))
        End Sub
    End Module

End Namespace
