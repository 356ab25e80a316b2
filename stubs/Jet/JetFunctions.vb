' Stand-in for the Jet expression service (the VBA functions and operators Jet SQL may call), registered as
' SQLite functions: JETCAT (the & operator), JETPLUS (+ when the operand types are known only at run time),
' JETFORMAT (Format) and JETVBA (the other VBA functions, by name). Null propagates as in Jet.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    <SqliteFunction(Name:="JETCAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetCatFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            ' Null & Null is Null; otherwise a Null side counts as "".
            If TypeOf args(0) Is DBNull AndAlso TypeOf args(1) Is DBNull Then Return DBNull.Value
            Return JetVbaFunction.Text(args(0)) & JetVbaFunction.Text(args(1))
        End Function
    End Class

    <SqliteFunction(Name:="JETPLUS", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetPlusFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Dim a As Object = args(0), b As Object = args(1)
            If TypeOf a Is DBNull OrElse TypeOf b Is DBNull Then Return DBNull.Value
            If TypeOf a Is String AndAlso TypeOf b Is String Then Return CStr(a) & CStr(b)
            Dim x, y As Double
            If Not JetVbaFunction.TryNumber(a, x) OrElse Not JetVbaFunction.TryNumber(b, y) Then Return JetVbaFunction.Text(a) & JetVbaFunction.Text(b)
            If TypeOf a Is Long AndAlso TypeOf b Is Long Then Return CLng(a) + CLng(b)
            Return x + y
        End Function
    End Class

    <SqliteFunction(Name:="JETFORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetFormatFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Dim v As Object = args(0)
            If TypeOf v Is DBNull Then Return DBNull.Value
            Dim fmt As String = If(TypeOf args(1) Is DBNull, "", CStr(args(1)))
            ' Text that reads as a number or a date is formatted as one, as VBA's Format does.
            If TypeOf v Is String Then
                Dim d As Double
                Dim s As String = CStr(v)
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then
                    Dim m As Decimal
                    v = If(Decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, m), CObj(m), CObj(d))
                Else
                    Try
                        v = JetSql.ToDate(s)
                    Catch ex As FormatException
                    End Try
                End If
            End If
            If fmt = "" Then Return JetVbaFunction.Text(v)
            Try
                If TypeOf v Is Date AndAlso Array.IndexOf(NamedFormats, fmt.ToLowerInvariant()) < 0 Then Return CDate(v).ToString(DateFormat(fmt), CultureInfo.CurrentCulture)
                Return Microsoft.VisualBasic.Strings.Format(v, fmt)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
                Return JetVbaFunction.Text(v)
            End Try
        End Function

        Private Shared ReadOnly NamedFormats As String() = {"general date", "long date", "medium date", "short date", "long time", "medium time", "short time"}

        ''' <summary>A VBA date format (m is month unless it follows h, n is minutes, AM/PM) as a .NET one.</summary>
        Private Shared Function DateFormat(fmt As String) As String
            Dim sb As New Global.System.Text.StringBuilder
            Dim twelveHour As Boolean = fmt.IndexOf("AM/PM", StringComparison.OrdinalIgnoreCase) >= 0 OrElse fmt.IndexOf("A/P", StringComparison.OrdinalIgnoreCase) >= 0
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            While i < fmt.Length
                Dim c As Char = fmt(i)
                Dim run As Integer = 1
                While i + run < fmt.Length AndAlso Char.ToLowerInvariant(fmt(i + run)) = Char.ToLowerInvariant(c)
                    run += 1
                End While
                Select Case Char.ToLowerInvariant(c)
                    Case """"c
                        Dim j As Integer = fmt.IndexOf(""""c, i + 1)
                        If j < 0 Then j = fmt.Length
                        sb.Append("'").Append(fmt.Substring(i + 1, j - i - 1).Replace("'", "\'")).Append("'")
                        i = j + 1
                        Continue While
                    Case "\"c
                        If i + 1 < fmt.Length Then sb.Append("\").Append(fmt(i + 1))
                        i += 2
                        Continue While
                    Case "a"c
                        If String.Compare(fmt, i, "AM/PM", 0, 5, StringComparison.OrdinalIgnoreCase) = 0 Then
                            sb.Append("tt")
                            i += 5
                            Continue While
                        ElseIf String.Compare(fmt, i, "A/P", 0, 3, StringComparison.OrdinalIgnoreCase) = 0 Then
                            sb.Append("%t")
                            i += 3
                            Continue While
                        End If
                        sb.Append("\a")
                    Case "m"c
                        sb.Append(If(afterHour AndAlso run <= 2, New String("m"c, run), New String("M"c, Math.Min(run, 4))))
                        afterHour = False
                    Case "n"c
                        sb.Append(New String("m"c, Math.Min(run, 2)))
                    Case "h"c
                        sb.Append(New String(If(twelveHour, "h"c, "H"c), Math.Min(run, 2)))
                        afterHour = True
                    Case "d"c, "y"c, "s"c
                        ' A lone y becomes the .NET year here, where VBA's y is the day of the
                        ' year. Runs of five or six d are cut to dddd, the weekday name, where
                        ' VBA's ddddd and dddddd are the short and long date.
                        sb.Append(New String(Char.ToLowerInvariant(c), Math.Min(run, If(c = "y"c OrElse c = "Y"c, 4, If(c = "s"c OrElse c = "S"c, 2, 4)))))
                    Case "/"c, ":"c, " "c, "-"c, ","c, "."c
                        sb.Append(c, run)
                    ' Letters that VBA gives a meaning, such as q (quarter), w and ww, or c
                    ' (general date), come out literally in this stub.
                    Case Else
                        For k As Integer = 1 To run
                            sb.Append("\").Append(c)
                        Next
                End Select
                i += run
            End While
            Dim result As String = sb.ToString()
            Return If(result.Length = 1, "%" & result, result)
        End Function
    End Class

    <SqliteFunction(Name:="JETVBA", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetVbaFunction
        Inherits SqliteFunction

        Friend Shared Function Text(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is Double Then Return CDbl(v).ToString("R", CultureInfo.InvariantCulture)
            If TypeOf v Is Byte() Then Return Global.System.Text.Encoding.UTF8.GetString(CType(v, Byte()))
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function TryNumber(v As Object, ByRef d As Double) As Boolean
            If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer Then
                d = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                Return True
            End If
            Return TypeOf v Is String AndAlso Double.TryParse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture, d)
        End Function

        Private Shared Function Num(v As Object) As Double
            Dim d As Double
            If TryNumber(v, d) Then Return d
            If TypeOf v Is String Then Return JetSql.ToDate(v).ToOADate()
            Throw New InvalidCastException("Data type mismatch in criteria expression.")
        End Function

        Private Shared Function Stored(v As Object) As Object
            If TypeOf v Is Date Then Return CDate(v).ToString(JetSql.DateFormat, CultureInfo.InvariantCulture)
            If TypeOf v Is Boolean Then Return If(CBool(v), -1L, 0L)
            If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return Convert.ToInt64(v)
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
            Return v
        End Function

        Public Overrides Function Invoke(args As Object()) As Object
            Dim name As String = CStr(args(0))
            Dim a(args.Length - 2) As Object
            Array.Copy(args, 1, a, 0, a.Length)
            Select Case name
                Case "NOW" : Return Stored(Date.Now)
                Case "DATE" : Return Stored(Date.Today)
                Case "TIME" : Return Stored(New Date(1899, 12, 30).Add(Date.Now.TimeOfDay))
                Case "ISNUMERIC"
                    Dim d As Double
                    Return If(TryNumber(a(0), d), -1L, 0L)
                Case "ISDATE"
                    Try
                        If TypeOf a(0) Is String Then JetSql.ToDate(a(0)) : Return -1L
                    Catch ex As FormatException
                    End Try
                    Return 0L
            End Select
            For Each v As Object In a
                If TypeOf v Is DBNull Then Return DBNull.Value
            Next
            Try
                Select Case name
                    Case "^" : Return Math.Pow(Num(a(0)), Num(a(1)))
                    Case "LEFT" : Return Strings.Left(Text(a(0)), CInt(Num(a(1))))
                    Case "RIGHT" : Return Strings.Right(Text(a(0)), CInt(Num(a(1))))
                    Case "INSTR"
                        If a.Length = 2 Then Return CLng(Strings.InStr(Text(a(0)), Text(a(1)), CompareMethod.Text))
                        Return CLng(Strings.InStr(CInt(Num(a(0))), Text(a(1)), Text(a(2)), If(a.Length > 3 AndAlso Num(a(3)) = 0, CompareMethod.Binary, CompareMethod.Text)))
                    Case "VAL" : Return Conversion.Val(Text(a(0)))
                    Case "CSTR" : Return If(TypeOf a(0) Is String, a(0), Text(a(0)))
                    ' No range check: CInt(40000) gives 40000 and CByte(300) gives 300 here, where
                    ' VBA raises an overflow error.
                    Case "CLNG", "CINT", "CBYTE" : Return CLng(Math.Round(Num(a(0)), MidpointRounding.ToEven))
                    ' The Double is returned as it is, so CCur does not round to four decimal
                    ' places and CSng keeps double precision, unlike VBA.
                    Case "CDBL", "CSNG", "CCUR", "CDEC" : Return Num(a(0))
                    Case "CBOOL" : Return If(Num(a(0)) <> 0, -1L, 0L)
                    Case "CDATE", "CVDATE", "DATEVALUE", "TIMEVALUE"
                        Dim d As Date = If(TypeOf a(0) Is String, JetSql.ToDate(a(0)), Date.FromOADate(Num(a(0))))
                        If name = "DATEVALUE" Then d = d.Date
                        If name = "TIMEVALUE" Then d = New Date(1899, 12, 30).Add(d.TimeOfDay)
                        Return Stored(d)
                    Case "INT" : Return Math.Floor(Num(a(0)))
                    Case "FIX" : Return Math.Truncate(Num(a(0)))
                    Case "SGN" : Return CLng(Math.Sign(Num(a(0))))
                    Case "ROUND" : Return Math.Round(Num(a(0)), If(a.Length > 1, CInt(Num(a(1))), 0), MidpointRounding.ToEven)
                    ' Sqr and Log of a negative number give NaN here, and Log of zero gives
                    ' negative infinity, where VBA raises an invalid procedure call error.
                    Case "SQR" : Return Math.Sqrt(Num(a(0)))
                    Case "EXP" : Return Math.Exp(Num(a(0)))
                    Case "LOG" : Return Math.Log(Num(a(0)))
                    Case "SIN" : Return Math.Sin(Num(a(0)))
                    Case "COS" : Return Math.Cos(Num(a(0)))
                    Case "TAN" : Return Math.Tan(Num(a(0)))
                    Case "ATN" : Return Math.Atan(Num(a(0)))
                    Case "YEAR" : Return CLng(JetSql.ToDate(a(0)).Year)
                    Case "MONTH" : Return CLng(JetSql.ToDate(a(0)).Month)
                    Case "DAY" : Return CLng(JetSql.ToDate(a(0)).Day)
                    Case "HOUR" : Return CLng(JetSql.ToDate(a(0)).Hour)
                    Case "MINUTE" : Return CLng(JetSql.ToDate(a(0)).Minute)
                    Case "SECOND" : Return CLng(JetSql.ToDate(a(0)).Second)
                    Case "WEEKDAY" : Return CLng(DateAndTime.Weekday(JetSql.ToDate(a(0)), If(a.Length > 1, CType(CInt(Num(a(1))), FirstDayOfWeek), FirstDayOfWeek.Sunday)))
                    Case "MONTHNAME" : Return DateAndTime.MonthName(CInt(Num(a(0))), a.Length > 1 AndAlso Num(a(1)) <> 0)
                    ' A third argument (first day of the week) is ignored here, unlike VBA's
                    ' WeekdayName.
                    Case "WEEKDAYNAME" : Return DateAndTime.WeekdayName(CInt(Num(a(0))), a.Length > 1 AndAlso Num(a(1)) <> 0)
                    Case "DATEADD" : Return Stored(DateAndTime.DateAdd(Text(a(0)), Num(a(1)), JetSql.ToDate(a(2))))
                    Case "DATEDIFF" : Return DateAndTime.DateDiff(Text(a(0)), JetSql.ToDate(a(1)), JetSql.ToDate(a(2)))
                    Case "DATEPART" : Return CLng(DateAndTime.DatePart(Text(a(0)), JetSql.ToDate(a(1))))
                    Case "DATESERIAL" : Return Stored(DateAndTime.DateSerial(CInt(Num(a(0))), CInt(Num(a(1))), CInt(Num(a(2)))))
                    Case "TIMESERIAL" : Return Stored(New Date(1899, 12, 30).Add(DateAndTime.TimeSerial(CInt(Num(a(0))), CInt(Num(a(1))), CInt(Num(a(2)))).TimeOfDay))
                    Case "SPACE" : Return New String(" "c, CInt(Num(a(0))))
                    Case "STRING" : Return New String(If(TypeOf a(1) Is String, CStr(a(1))(0), ChrW(CInt(Num(a(1))))), CInt(Num(a(0))))
                    Case "STRCOMP" : Return CLng(Strings.StrComp(Text(a(0)), Text(a(1)), If(a.Length > 2 AndAlso Num(a(2)) = 0, CompareMethod.Binary, CompareMethod.Text)))
                    ' Str(0.5) gives " 0.5" here, where VBA gives " .5".
                    Case "STR" : Return If(Num(a(0)) >= 0, " ", "") & Text(a(0))
                    Case "HEX" : Return Conversion.Hex(CLng(Num(a(0))))
                    Case "OCT" : Return Conversion.Oct(CLng(Num(a(0))))
                    Case "REPLACE" : Return Strings.Replace(Text(a(0)), Text(a(1)), Text(a(2)), 1, -1, CompareMethod.Text)
                    Case "STRREVERSE" : Return Strings.StrReverse(Text(a(0)))
                End Select
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is OverflowException
                ' Bad input, such as non-numeric text, a negative Left length or an overflow,
                ' gives Null here, where Jet raises an error such as a data type mismatch.
                Return DBNull.Value
            End Try
            ' An unknown function name gives Null here, where Jet reports an undefined function.
            Return DBNull.Value
        End Function
    End Class

End Namespace
