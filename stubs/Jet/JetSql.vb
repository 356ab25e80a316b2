' Stand-in for the Jet 4.0 database engine behind the OLE DB provider: opens the .mdb/.mde (a SQLite file),
' translates Jet SQL to SQLite (IIF, IsNull, CHR, FORMAT, & and string +, TOP, True/False, DELETE *,
' UPDATE ... INNER JOIN ... SET, [bracketed names], ? parameters, #dates#), runs Jet DDL (JetDdl) and maps
' SQLite errors to OleDbException with Jet's error codes. Values are stored as Jet would: Yes/No as -1/0,
' dates as 'yyyy-MM-dd HH:mm:ss' text; columns come back typed from their declared Jet types.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql

        Friend Const E_FAIL As Integer = -2147467259            ' 0x80004005: already exists, duplicate key, file errors
        Friend Const E_NOVALUE As Integer = -2147217904         ' 0x80040E10: no value given for required parameters
        Friend Const E_SYNTAX As Integer = -2147217900          ' 0x80040E14: syntax error, undefined function
        Friend Const E_NOTABLE As Integer = -2147217865         ' 0x80040E37: input table or query not found
        Friend Const E_TYPE As Integer = -2147217913            ' 0x80040E07: data type mismatch
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        Private Shared _registered As Boolean

        Private Sub New()
        End Sub

        ''' <summary>Turns a Windows-style path into one that exists here (backslashes, drive letter, letter case).</summary>
        Friend Shared Function ResolvePath(path As String) As String
            If IO.Path.DirectorySeparatorChar = "\"c Then Return path
            Dim p As String = path.Replace("\"c, "/"c)
            If p.Length >= 2 AndAlso p(1) = ":"c AndAlso Char.IsLetter(p(0)) Then p = p.Substring(2)
            If File.Exists(p) OrElse Directory.Exists(p) Then Return p
            Dim current As String = If(p.StartsWith("/"), "/", Directory.GetCurrentDirectory())
            For Each part As String In p.Split("/"c)
                If part = "" Then Continue For
                Dim candidate As String = IO.Path.Combine(current, part)
                If Not (File.Exists(candidate) OrElse Directory.Exists(candidate)) Then
                    If Not Directory.Exists(current) Then Return p
                    candidate = Nothing
                    For Each entry As String In Directory.GetFileSystemEntries(current)
                        If String.Equals(IO.Path.GetFileName(entry), part, StringComparison.OrdinalIgnoreCase) Then candidate = entry : Exit For
                    Next
                    If candidate Is Nothing Then Return p
                End If
                current = candidate
            Next
            Return current
        End Function

        ''' <summary>Opens the database file as Jet would: it must exist and be a database.</summary>
        Friend Shared Function OpenFile(source As String) As SqliteConnection
            RegisterFunctions()
            Dim path As String = ResolvePath(source)
            If Not File.Exists(path) Then Throw New OleDbException("Could not find file '" & source & "'.", E_FAIL)
            Dim header(15) As Byte
            Dim count As Integer
            Try
                Using f As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    count = f.Read(header, 0, 16)
                End Using
            Catch ex As IOException
                Throw New OleDbException("The Microsoft Jet database engine cannot open the file '" & source & "'.  It is already opened exclusively by another user, or you need permission to view its data.", E_FAIL, ex)
            End Try
            If count > 0 AndAlso Encoding.ASCII.GetString(header, 0, Math.Min(count, 15)) <> "SQLite format 3" Then
                Throw New OleDbException("Unrecognized database format '" & source & "'.", E_FAIL)
            End If
            Dim conn As New SqliteConnection("Data Source=" & path & ";Version=3;FailIfMissing=True;Default Timeout=30")
            Try
                conn.Open()
            Catch ex As SqliteException
                conn.Dispose()
                Throw New OleDbException("The Microsoft Jet database engine cannot open the file '" & source & "'.", E_FAIL, ex)
            End Try
            Return conn
        End Function

        Private Shared Sub RegisterFunctions()
            If _registered Then Return
            _registered = True
            SqliteFunction.RegisterFunction(GetType(JetCatFunction))
            SqliteFunction.RegisterFunction(GetType(JetPlusFunction))
            SqliteFunction.RegisterFunction(GetType(JetFormatFunction))
            SqliteFunction.RegisterFunction(GetType(JetVbaFunction))
        End Sub

        ''' <summary>Runs one Jet statement and returns its rows (already read) or the count of rows it changed.</summary>
        Friend Shared Function Execute(conn As OleDbConnection, sql As String, values As List(Of Object), behavior As CommandBehavior) As OleDbDataReader
            Try
                Dim tokens As List(Of JetToken) = JetToken.Scan(sql)
                If tokens.Count = 1 Then Throw New OleDbException("Invalid SQL statement; expected 'DELETE', 'INSERT', 'PROCEDURE', 'SELECT', or 'UPDATE'.", E_SYNTAX)
                If JetDdl.IsDdl(tokens) Then
                    JetDdl.Run(conn.Sqlite, tokens)
                    Return Empty(0)
                End If
                Dim tr As New JetTranslator(tokens)
                Dim text As String = tr.Translate()
                If values.Count < tr.ParameterCount Then Throw New OleDbException("No value given for one or more required parameters.", E_NOVALUE)
                Using cmd As New SqliteCommand(text, conn.Sqlite)
                    For i As Integer = 1 To tr.ParameterCount
                        cmd.Parameters.Add(New SqliteParameter("@p" & i.ToString(CultureInfo.InvariantCulture), values(i - 1)))
                    Next
                    Return Run(cmd, behavior)
                End Using
            Catch ex As SqliteException
                Throw MapError(ex)
            End Try
        End Function

        Friend Shared Function Empty(affected As Integer) As OleDbDataReader
            Return New OleDbDataReader(New String() {}, New Type() {}, New String() {}, New List(Of Object()), affected, Nothing)
        End Function

        Private Shared Function Run(cmd As SqliteCommand, behavior As CommandBehavior) As OleDbDataReader
            Dim names As String(), types As Type(), typeNames As String()
            Dim rows As New List(Of Object())
            Dim schema As DataTable = Nothing
            Dim affected As Integer
            Dim wantSchema As Boolean = (behavior And (CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly)) <> 0
            Using r As SqliteDataReader = cmd.ExecuteReader(If(wantSchema, CommandBehavior.KeyInfo, CommandBehavior.Default))
                ' With KeyInfo SQLite appends hidden key columns; the caller sees only the selected ones.
                Dim n As Integer = r.VisibleFieldCount
                ReDim names(n - 1), types(n - 1), typeNames(n - 1)
                For i As Integer = 0 To n - 1
                    names(i) = r.GetName(i)
                    typeNames(i) = r.GetDataTypeName(i)
                    types(i) = ClrType(typeNames(i))
                Next
                If wantSchema AndAlso n > 0 Then
                    schema = r.GetSchemaTable()
                    For i As Integer = schema.Rows.Count - 1 To 0 Step -1
                        If Convert.ToInt32(schema.Rows(i)(SchemaTableColumn.ColumnOrdinal)) >= n Then schema.Rows.RemoveAt(i)
                    Next
                End If
                If (behavior And CommandBehavior.SchemaOnly) = 0 Then
                    While r.Read()
                        Dim row(n - 1) As Object
                        For i As Integer = 0 To n - 1
                            row(i) = ReadCell(r, i, types(i))
                        Next
                        rows.Add(row)
                        If (behavior And CommandBehavior.SingleRow) <> 0 Then Exit While
                    End While
                End If
                r.Close()
                affected = r.RecordsAffected
            End Using
            ' Columns without a declared type (expressions, aggregates) take the type of their values.
            For i As Integer = 0 To types.Length - 1
                If types(i) Is Nothing Then
                    types(i) = InferType(rows, i)
                    typeNames(i) = OleDbTypeOf(types(i)).ToString()
                    For Each row As Object() In rows
                        row(i) = Coerce(row(i), types(i))
                    Next
                End If
            Next
            If schema IsNot Nothing Then
                For Each sr As DataRow In schema.Rows
                    Dim i As Integer = Convert.ToInt32(sr(SchemaTableColumn.ColumnOrdinal))
                    sr(SchemaTableColumn.DataType) = types(i)
                    sr(SchemaTableColumn.ProviderType) = CInt(OleDbTypeOf(types(i)))
                    Dim d As String = typeNames(i).ToUpperInvariant()
                    sr(SchemaTableColumn.IsLong) = d.Contains("MEMO") OrElse d.Contains("LONGTEXT") OrElse d.Contains("NOTE") OrElse d.Contains("LONGBINARY") OrElse d.Contains("BLOB")
                Next
            End If
            Return New OleDbDataReader(names, types, typeNames, rows, If(names.Length = 0, affected, -1), schema)
        End Function

        Private Shared Function ReadCell(r As SqliteDataReader, i As Integer, target As Type) As Object
            Dim v As Object
            Try
                v = r.GetValue(i)
            Catch
                Try
                    v = r.GetString(i)
                Catch
                    v = DBNull.Value
                End Try
            End Try
            Return Coerce(v, target)
        End Function

        ''' <summary>The .NET type of a column from its declared (Jet or SQLite) type name; Nothing when none is declared.</summary>
        Friend Shared Function ClrType(declared As String) As Type
            Dim d As String = If(declared, "").ToUpperInvariant().Trim()
            Dim k As Integer = d.IndexOf("("c)
            If k >= 0 Then d = d.Substring(0, k).Trim()
            Select Case d
                Case "" : Return Nothing
                Case "YESNO", "BIT", "BOOLEAN", "BOOL", "LOGICAL", "LOGICAL1" : Return GetType(Boolean)
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY", "LONG", "INTEGER", "INT", "INTEGER4", "MEDIUMINT" : Return GetType(Integer)
                Case "SHORT", "SMALLINT", "INTEGER2" : Return GetType(Short)
                Case "BYTE", "TINYINT", "INTEGER1" : Return GetType(Byte)
                Case "BIGINT", "INT64", "INT8" : Return GetType(Long)
                Case "CURRENCY", "MONEY", "DECIMAL", "NUMERIC", "DEC" : Return GetType(Decimal)
                Case "DOUBLE", "FLOAT", "FLOAT8", "IEEEDOUBLE", "NUMBER", "REAL", "DOUBLE PRECISION" : Return GetType(Double)
                Case "SINGLE", "FLOAT4", "IEEESINGLE" : Return GetType(Single)
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP", "SMALLDATETIME" : Return GetType(Date)
                Case "GUID", "UNIQUEIDENTIFIER" : Return GetType(Guid)
                Case "BLOB", "BINARY", "VARBINARY", "LONGBINARY", "IMAGE", "OLEOBJECT", "GENERAL" : Return GetType(Byte())
            End Select
            Return GetType(String)
        End Function

        Friend Shared Function OleDbTypeOf(t As Type) As OleDbType
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                Case TypeCode.Int16 : Return OleDbType.SmallInt
                Case TypeCode.Int32 : Return OleDbType.Integer
                Case TypeCode.Int64 : Return OleDbType.BigInt
                Case TypeCode.Single : Return OleDbType.Single
                Case TypeCode.Double : Return OleDbType.Double
                ' Every Decimal column reports Currency here, including columns declared DECIMAL
                ' or NUMERIC. Jet reports its DECIMAL columns as Numeric instead.
                Case TypeCode.Decimal : Return OleDbType.Currency
                Case TypeCode.DateTime : Return OleDbType.Date
                Case TypeCode.String : Return OleDbType.WChar
            End Select
            If t Is GetType(Guid) Then Return OleDbType.Guid
            If t Is GetType(Byte()) Then Return OleDbType.Binary
            Return OleDbType.Variant
        End Function

        Private Shared Function InferType(rows As List(Of Object()), i As Integer) As Type
            Dim result As Type = Nothing
            For Each row As Object() In rows
                Dim v As Object = row(i)
                If TypeOf v Is DBNull Then Continue For
                Dim t As Type
                If TypeOf v Is Long Then
                    Dim l As Long = CLng(v)
                    t = If(l >= Integer.MinValue AndAlso l <= Integer.MaxValue, GetType(Integer), GetType(Double))
                Else
                    t = v.GetType()
                End If
                If result Is Nothing OrElse result Is t Then
                    result = t
                ElseIf (result Is GetType(Integer) AndAlso t Is GetType(Double)) OrElse (result Is GetType(Double) AndAlso t Is GetType(Integer)) Then
                    result = GetType(Double)
                Else
                    result = GetType(String)
                End If
            Next
            ' Date functions and #date# literals give dates in the stored text form.
            If result Is GetType(String) AndAlso rows.TrueForAll(Function(row) TypeOf row(i) Is DBNull OrElse
                    Date.TryParseExact(TryCast(row(i), String), DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, Nothing)) Then
                Return GetType(Date)
            End If
            Return If(result, GetType(Integer))
        End Function

        ''' <summary>Converts a stored value to the column's type (Yes/No without a value reads False, as in Jet).</summary>
        Friend Shared Function Coerce(v As Object, target As Type) As Object
            If target Is Nothing Then Return v
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                If target Is GetType(Boolean) Then Return False
                Return DBNull.Value
            End If
            If v.GetType() Is target Then Return v
            Try
                Select Case Type.GetTypeCode(target)
                    Case TypeCode.Boolean
                        If TypeOf v Is String Then
                            Dim s As String = CStr(v).Trim()
                            Dim d As Double
                            If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d <> 0
                            Return s.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse s.Equals("yes", StringComparison.OrdinalIgnoreCase) OrElse s.Equals("on", StringComparison.OrdinalIgnoreCase)
                        End If
                        Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                    Case TypeCode.DateTime
                        Return ToDate(v)
                    Case TypeCode.String
                        If TypeOf v Is Date Then Return CDate(v).ToString(DateFormat, CultureInfo.InvariantCulture)
                        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
                        Return Convert.ToString(v, CultureInfo.InvariantCulture)
                    Case TypeCode.Object
                        If target Is GetType(Guid) Then Return New Guid(Convert.ToString(v, CultureInfo.InvariantCulture))
                        If target Is GetType(Byte()) AndAlso TypeOf v Is String Then Return Encoding.UTF8.GetBytes(CStr(v))
                        Return v
                    Case Else
                        If TypeOf v Is Boolean Then v = If(CBool(v), -1, 0)
                        If TypeOf v Is String Then v = Double.Parse(CStr(v), NumberStyles.Float, CultureInfo.InvariantCulture)
                        If target Is GetType(Integer) OrElse target Is GetType(Short) OrElse target Is GetType(Byte) OrElse target Is GetType(Long) Then
                            If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then v = Math.Round(Convert.ToDouble(v))
                        End If
                        Return Convert.ChangeType(v, target, CultureInfo.InvariantCulture)
                End Select
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return DBNull.Value
            End Try
        End Function

        Friend Shared Function ToDate(v As Object) As Date
            If TypeOf v Is Date Then Return CDate(v)
            If TypeOf v Is String Then
                Dim s As String = CStr(v).Trim()
                Dim d As Date
                If Date.TryParseExact(s, New String() {DateFormat, "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "HH:mm:ss"},
                                      CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                If Date.TryParse(s, CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.None, d) Then Return d
                If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
                Dim n As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return Date.FromOADate(n)
                Throw New FormatException("Not a date: " & s)
            End If
            Return Date.FromOADate(Convert.ToDouble(v, CultureInfo.InvariantCulture))
        End Function

        ''' <summary>The value a parameter is stored as: Yes/No -1/0, dates as text, currency as a number.</summary>
        Friend Shared Function ToStorage(value As Object, oleType As OleDbType) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            If oleType = OleDbType.Boolean AndAlso Not TypeOf value Is Boolean Then
                Try
                    value = Coerce(value, GetType(Boolean))
                Catch
                End Try
            End If
            If (oleType = OleDbType.Date OrElse oleType = OleDbType.DBDate OrElse oleType = OleDbType.DBTimeStamp) AndAlso TypeOf value Is String Then
                Try
                    value = ToDate(value)
                Catch ex As FormatException
                    Throw New OleDbException("Data type mismatch in criteria expression.", E_TYPE)
                End Try
            End If
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean : Return If(CBool(value), -1L, 0L)
                Case TypeCode.DateTime : Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
                ' Decimal and Single values are stored as Double here, so Currency amounts pick up
                ' binary rounding. Jet's Currency is a 64-bit integer scaled by 10,000 and keeps
                ' four decimal places exactly.
                Case TypeCode.Decimal, TypeCode.Single : Return Convert.ToDouble(Convert.ToDecimal(value))
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64
                    Return Convert.ToInt64(value)
                Case TypeCode.Char : Return value.ToString()
            End Select
            If TypeOf value Is Guid Then Return CType(value, Guid).ToString("B")
            Return value
        End Function

        ''' <summary>An OleDbException with Jet's message and code for a SQLite error.</summary>
        Friend Shared Function MapError(ex As SqliteException) As OleDbException
            Dim m As String = ex.Message
            Dim detail As String = m
            Dim nl As Integer = m.LastIndexOf(ControlChars.Lf)
            If nl >= 0 Then detail = m.Substring(nl + 1).Trim()
            Dim lower As String = detail.ToLowerInvariant()
            Dim name As String = ""
            Dim colon As Integer = detail.IndexOf(": ")
            If colon >= 0 Then name = detail.Substring(colon + 2).Trim()
            If lower.StartsWith("no such table") Then
                Return New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & name & "'.  Make sure it exists and that its name is spelled correctly.", E_NOTABLE, ex)
            ElseIf lower.StartsWith("no such column") Then
                Return New OleDbException("No value given for one or more required parameters.", E_NOVALUE, ex)
            ElseIf lower.StartsWith("no such function") Then
                Return New OleDbException("Undefined function '" & name & "' in expression.", E_SYNTAX, ex)
            ElseIf lower.Contains("unique constraint failed") OrElse lower.Contains("is not unique") OrElse lower.Contains("are not unique") Then
                Return New OleDbException("The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship.  Change the data in the field or fields that contain duplicate data, remove the index, or redefine the index to permit duplicate entries and try again.", E_FAIL, ex)
            ElseIf lower.Contains("not null constraint failed") Then
                Return New OleDbException("The field '" & name & "' cannot contain a Null value because the Required property for this field is set to True.  Enter a value in this field.", E_FAIL, ex)
            ElseIf lower.Contains("already exists") Then
                Return New OleDbException(detail, E_FAIL, ex)
            ElseIf lower.Contains("duplicate column name") Then
                Return New OleDbException("Field '" & name & "' already exists in table.", E_FAIL, ex)
            ElseIf lower.Contains("syntax error") OrElse lower.Contains("incomplete input") OrElse lower.Contains("unrecognized token") Then
                Return New OleDbException("Syntax error in query expression (" & detail & ").", E_SYNTAX, ex)
            ElseIf lower.Contains("datatype mismatch") Then
                Return New OleDbException("Data type mismatch in criteria expression.", E_TYPE, ex)
            ElseIf lower.Contains("locked") OrElse lower.Contains("busy") Then
                Return New OleDbException("Could not update; currently locked by another session on this machine.", E_FAIL, ex)
            ElseIf lower.Contains("readonly") OrElse lower.Contains("read-only") Then
                Return New OleDbException("Operation must use an updateable query.", E_FAIL, ex)
            End If
            Return New OleDbException(detail, E_FAIL, ex)
        End Function
    End Class

    ''' <summary>One token of a Jet statement.</summary>
    Friend NotInheritable Class JetToken
        Friend Enum Kinds
        Word        ' bare name or keyword
        Quoted      ' [bracketed name]
        Text        ' 'string' or "string"
        Number
        DateValue   ' #date#
        Param       ' ? or @name
        Symbol
        [End]
    End Enum

        Friend Kind As Kinds
        Friend Value As String

        Friend Sub New(kind As Kinds, value As String)
            Me.Kind = kind
            Me.Value = value
        End Sub

        Friend Function IsWord(ParamArray words As String()) As Boolean
            If Kind <> Kinds.Word Then Return False
            For Each w As String In words
                If String.Equals(Value, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        Friend Function IsSymbol(s As String) As Boolean
            Return Kind = Kinds.Symbol AndAlso Value = s
        End Function

        Friend ReadOnly Property IsName As Boolean
            Get
                Return Kind = Kinds.Word OrElse Kind = Kinds.Quoted
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Value
        End Function

        Friend Shared Function Scan(sql As String) As List(Of JetToken)
            Dim list As New List(Of JetToken)
            Dim i As Integer = 0
            Dim n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "["c Then
                    Dim j As Integer = sql.IndexOf("]"c, i + 1)
                    If j < 0 Then Throw New OleDbException("Invalid bracketing of name '" & sql.Substring(i) & "'.", JetSql.E_SYNTAX)
                    list.Add(New JetToken(Kinds.Quoted, sql.Substring(i + 1, j - i - 1)))
                    i = j + 1
                ElseIf c = "`"c Then
                    Dim j As Integer = sql.IndexOf("`"c, i + 1)
                    If j < 0 Then Throw New OleDbException("Invalid name '" & sql.Substring(i) & "'.", JetSql.E_SYNTAX)
                    list.Add(New JetToken(Kinds.Quoted, sql.Substring(i + 1, j - i - 1)))
                    i = j + 1
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder
                    Dim j As Integer = i + 1
                    Do
                        If j >= n Then Throw New OleDbException("Syntax error in string in query expression '" & sql.Substring(i) & "'.", JetSql.E_SYNTAX)
                        If sql(j) = c Then
                            If j + 1 < n AndAlso sql(j + 1) = c Then
                                sb.Append(c)
                                j += 2
                            Else
                                Exit Do
                            End If
                        Else
                            sb.Append(sql(j))
                            j += 1
                        End If
                    Loop
                    list.Add(New JetToken(Kinds.Text, sb.ToString()))
                    i = j + 1
                ElseIf c = "#"c Then
                    Dim j As Integer = sql.IndexOf("#"c, i + 1)
                    If j < 0 Then Throw New OleDbException("Syntax error in date in query expression '" & sql.Substring(i) & "'.", JetSql.E_SYNTAX)
                    list.Add(New JetToken(Kinds.DateValue, sql.Substring(i + 1, j - i - 1)))
                    i = j + 1
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    Dim j As Integer = i
                    While j < n AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                        j += 1
                    End While
                    If j < n AndAlso (sql(j) = "e"c OrElse sql(j) = "E"c) AndAlso j + 1 < n AndAlso (Char.IsDigit(sql(j + 1)) OrElse ((sql(j + 1) = "-"c OrElse sql(j + 1) = "+"c) AndAlso j + 2 < n AndAlso Char.IsDigit(sql(j + 2)))) Then
                        j += 2
                        While j < n AndAlso Char.IsDigit(sql(j))
                            j += 1
                        End While
                    End If
                    list.Add(New JetToken(Kinds.Number, sql.Substring(i, j - i)))
                    i = j
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c Then
                    Dim j As Integer = i + 1
                    While j < n AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "@"c OrElse sql(j) = "$"c)
                        j += 1
                    End While
                    Dim w As String = sql.Substring(i, j - i)
                    If c = "@"c AndAlso Not w.StartsWith("@@") Then
                        list.Add(New JetToken(Kinds.Param, w))
                    Else
                        list.Add(New JetToken(Kinds.Word, w))
                    End If
                    i = j
                ElseIf c = "?"c Then
                    list.Add(New JetToken(Kinds.Param, "?"))
                    i += 1
                Else
                    Dim two As String = If(i + 1 < n, sql.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" Then
                        list.Add(New JetToken(Kinds.Symbol, If(two = "!=", "<>", two)))
                        i += 2
                    Else
                        list.Add(New JetToken(Kinds.Symbol, If(c = "!"c, ".", c.ToString())))
                        i += 1
                    End If
                End If
            End While
            ' A trailing ";" ends the statement.
            While list.Count > 0 AndAlso list(list.Count - 1).IsSymbol(";")
                list.RemoveAt(list.Count - 1)
            End While
            list.Add(New JetToken(Kinds.End, ""))
            Return list
        End Function
    End Class

End Namespace
