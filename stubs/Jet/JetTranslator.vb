' Stand-in for the Jet 4.0 SQL dialect: translates one Jet DML statement (SELECT, INSERT, UPDATE, DELETE)
' into SQLite with Jet's operator precedence and semantics (& and string + concatenation, / as real division,
' IIF, IsNull, CHR, FORMAT and other VBA functions, TOP n, True/False as -1/0, case-insensitive text
' comparison, UPDATE over an INNER JOIN, DELETE * / DELETE t.* FROM). Positional ? (or @name) parameters
' become @p1, @p2, ... in order of appearance.
Imports System.Globalization
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetTranslator

        Private Enum Kind
            Unknown
            Str
            Num
        End Enum

        Private Structure Expr
            Friend Sql As String
            Friend Kind As Kind
            Friend IsColumn As Boolean
            Friend Sub New(sql As String, kind As Kind, Optional isColumn As Boolean = False)
                Me.Sql = sql
                Me.Kind = kind
                Me.IsColumn = isColumn
            End Sub
        End Structure

        ''' <summary>A table or join in a FROM list, kept flat for UPDATE and DELETE over joins.</summary>
        Private NotInheritable Class Source
            Friend Sql As String
            Friend Name As String
            Friend Table As String
            Friend JoinKind As String
            Friend OnSql As String
        End Class

        Private ReadOnly _t As List(Of JetToken)
        Private _pos As Integer
        Private _params As Integer
        Private _exprNames As Integer

        Friend Sub New(tokens As List(Of JetToken))
            _t = tokens
        End Sub

        Friend ReadOnly Property ParameterCount As Integer
            Get
                Return _params
            End Get
        End Property

        Private ReadOnly Property Tok As JetToken
            Get
                Return _t(_pos)
            End Get
        End Property

        Private Function Peek(offset As Integer) As JetToken
            Return _t(Math.Min(_pos + offset, _t.Count - 1))
        End Function

        Private Function Take() As JetToken
            Dim x As JetToken = _t(_pos)
            If x.Kind <> JetToken.Kinds.End Then _pos += 1
            Return x
        End Function

        Private Function Accept(ParamArray words As String()) As Boolean
            If Tok.IsWord(words) Then
                _pos += 1
                Return True
            End If
            Return False
        End Function

        Private Function AcceptSymbol(s As String) As Boolean
            If Tok.IsSymbol(s) Then
                _pos += 1
                Return True
            End If
            Return False
        End Function

        Private Sub Expect(word As String)
            If Not Accept(word) Then Throw Syntax()
        End Sub

        Private Sub ExpectSymbol(s As String)
            If Not AcceptSymbol(s) Then Throw Syntax()
        End Sub

        Private Function Syntax() As OleDbException
            Dim rest As New StringBuilder
            For i As Integer = _pos To Math.Min(_t.Count - 1, _pos + 6)
                rest.Append(_t(i).Value).Append(" "c)
            Next
            Return New OleDbException("Syntax error in query expression near '" & rest.ToString().Trim() & "'.", JetSql.E_SYNTAX)
        End Function

        ''' <summary>A SQLite identifier in brackets (unlike "name", it never falls back to a string when no such column exists).</summary>
        Friend Shared Function Quote(name As String) As String
            Return "[" & name & "]"
        End Function

        Private Shared Function Literal(s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        Private Shared ReadOnly Clause As String() = {"FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "ON", "INNER", "LEFT", "RIGHT",
            "OUTER", "JOIN", "SET", "VALUES", "SELECT", "INTO", "AS", "ASC", "DESC", "AND", "OR", "NOT", "IN", "IS", "LIKE", "BETWEEN", "WITH", "MOD", "XOR"}

        ''' <summary>Translates the whole statement.</summary>
        Friend Function Translate() As String
            Dim sql As String
            ' The PARAMETERS declaration is skipped whole, so the names and types it declares play
            ' no part. Jet converts each supplied value to the type declared for it.
            If Tok.IsWord("PARAMETERS") Then
                While Not Tok.IsSymbol(";") AndAlso Tok.Kind <> JetToken.Kinds.End
                    Take()
                End While
                AcceptSymbol(";")
            End If
            If Tok.IsWord("SELECT") OrElse Tok.IsSymbol("(") Then
                sql = SelectStatement()
            ElseIf Tok.IsWord("INSERT") Then
                sql = InsertStatement()
            ElseIf Tok.IsWord("UPDATE") Then
                sql = UpdateStatement()
            ElseIf Tok.IsWord("DELETE") Then
                sql = DeleteStatement()
            Else
                Throw New OleDbException("Invalid SQL statement; expected 'DELETE', 'INSERT', 'PROCEDURE', 'SELECT', or 'UPDATE'.", JetSql.E_SYNTAX)
            End If
            If Tok.Kind <> JetToken.Kinds.End Then
                If Tok.IsSymbol(";") Then Throw New OleDbException("Characters found after end of SQL statement.", JetSql.E_SYNTAX)
                Throw Syntax()
            End If
            Return sql
        End Function

        ' ---- SELECT ----

        Private Function SelectStatement() As String
            Dim sb As New StringBuilder
            Dim limit As String = Nothing
            sb.Append(SelectCore(limit))
            While Tok.IsWord("UNION")
                Take()
                sb.Append(" UNION ")
                If Accept("ALL") Then sb.Append("ALL ")
                Dim innerLimit As String = Nothing
                ' The TOP of each later SELECT in a UNION is read and then dropped. Only the first
                ' SELECT's TOP becomes a LIMIT, and it applies to the whole result.
                sb.Append(SelectCore(innerLimit))
            End While
            If Accept("ORDER") Then
                Expect("BY")
                sb.Append(" ORDER BY ")
                Dim first As Boolean = True
                Do
                    If Not first Then sb.Append(", ")
                    first = False
                    sb.Append(Expression().Sql).Append(" COLLATE NOCASE")
                    If Accept("DESC") Then
                        sb.Append(" DESC")
                    ElseIf Accept("ASC") Then
                    End If
                Loop While AcceptSymbol(",")
            End If
            ' LIMIT returns exactly n rows. Jet's TOP n also returns every row that ties with the
            ' last one on the ORDER BY values, so it can return more than n.
            If limit IsNot Nothing Then sb.Append(" LIMIT ").Append(limit)
            Return sb.ToString()
        End Function

        Private Function SelectCore(ByRef limit As String) As String
            If AcceptSymbol("(") Then
                Dim inner As String = SelectStatement()
                ExpectSymbol(")")
                Return "SELECT * FROM (" & inner & ")"
            End If
            Expect("SELECT")
            Dim sb As New StringBuilder("SELECT ")
            ' DISTINCTROW becomes DISTINCT here, which removes rows with equal selected values.
            ' Jet's DISTINCTROW removes only rows that come from duplicate whole source records.
            If Accept("DISTINCT", "DISTINCTROW") Then
                sb.Append("DISTINCT ")
            Else
                Accept("ALL")
            End If
            If Accept("TOP") Then
                If Tok.Kind <> JetToken.Kinds.Number Then Throw Syntax()
                Dim n As String = Take().Value
                ' Jet supports TOP n PERCENT; this stub rejects it with a syntax error.
                If Accept("PERCENT") Then Throw New OleDbException("TOP n PERCENT is not supported.", JetSql.E_SYNTAX)
                limit = n
            End If
            Dim first As Boolean = True
            Do
                If Not first Then sb.Append(", ")
                first = False
                sb.Append(SelectItem())
            Loop While AcceptSymbol(",")
            ' Jet runs SELECT ... INTO as a make-table query; this stub rejects it with a syntax
            ' error.
            If Tok.IsWord("INTO") Then Throw New OleDbException("SELECT ... INTO is not supported.", JetSql.E_SYNTAX)
            If Accept("FROM") Then
                Dim sources As New List(Of Source)
                sb.Append(" FROM ").Append(FromList(sources))
            End If
            If Accept("WHERE") Then sb.Append(" WHERE ").Append(Expression().Sql)
            If Accept("GROUP") Then
                Expect("BY")
                sb.Append(" GROUP BY ")
                Dim f As Boolean = True
                Do
                    If Not f Then sb.Append(", ")
                    f = False
                    sb.Append(Expression().Sql).Append(" COLLATE NOCASE")
                Loop While AcceptSymbol(",")
            End If
            If Accept("HAVING") Then sb.Append(" HAVING ").Append(Expression().Sql)
            Return sb.ToString()
        End Function

        Private Function SelectItem() As String
            If AcceptSymbol("*") Then Return "*"
            If Tok.IsName AndAlso Peek(1).IsSymbol(".") AndAlso Peek(2).IsSymbol("*") Then
                Dim q As String = Quote(Take().Value)
                Take()
                Take()
                Return q & ".*"
            End If
            Dim e As Expr = Expression()
            If Accept("AS") Then
                If Not Tok.IsName AndAlso Tok.Kind <> JetToken.Kinds.Text Then Throw Syntax()
                Return e.Sql & " AS " & Quote(Take().Value)
            End If
            If Tok.IsName AndAlso Not Tok.IsWord(Clause) Then Return e.Sql & " AS " & Quote(Take().Value)
            If e.IsColumn Then Return e.Sql
            ' Jet names an expression column without an alias Expr1000, Expr1001, ...
            Dim name As String = "Expr" & (1000 + _exprNames).ToString(CultureInfo.InvariantCulture)
            _exprNames += 1
            Return e.Sql & " AS " & Quote(name)
        End Function

        ''' <summary>Tables, aliases, sub-queries and joins up to the next clause.</summary>
        Private Function FromList(sources As List(Of Source)) As String
            Dim sb As New StringBuilder
            Dim first As Boolean = True
            Do
                If Not first Then sb.Append(", ")
                first = False
                sb.Append(TableWithJoins(sources, ","))
            Loop While AcceptSymbol(",")
            Return sb.ToString()
        End Function

        Private Function TableWithJoins(sources As List(Of Source), joinKind As String) As String
            Dim sb As New StringBuilder(TableRef(sources, joinKind))
            Do
                Dim kind As String
                If Accept("INNER") Then
                    kind = "INNER"
                ElseIf Accept("LEFT") Then
                    Accept("OUTER")
                    kind = "LEFT"
                ElseIf Accept("RIGHT") Then
                    Accept("OUTER")
                    kind = "RIGHT"
                ElseIf Tok.IsWord("JOIN") Then
                    kind = "INNER"
                Else
                    Exit Do
                End If
                Expect("JOIN")
                Dim count As Integer = sources.Count
                Dim right As String = TableRef(sources, kind)
                Expect("ON")
                Dim cond As String = Expression().Sql
                sources(count).OnSql = cond
                sb.Append(" ").Append(kind).Append(" JOIN ").Append(right).Append(" ON ").Append(cond)
            Loop
            Return sb.ToString()
        End Function

        Private Function TableRef(sources As List(Of Source), joinKind As String) As String
            If AcceptSymbol("(") Then
                If Tok.IsWord("SELECT") Then
                    Dim inner As String = SelectStatement()
                    ExpectSymbol(")")
                    Dim aliasName As String = TableAlias()
                    Dim src As New Source With {.Sql = "(" & inner & ")" & If(aliasName Is Nothing, "", " AS " & Quote(aliasName)), .Name = aliasName, .JoinKind = joinKind}
                    sources.Add(src)
                    Return src.Sql
                End If
                Dim count As Integer = sources.Count
                Dim text As String = TableWithJoins(sources, joinKind)
                ExpectSymbol(")")
                If sources.Count > count Then sources(count).JoinKind = joinKind
                Return "(" & text & ")"
            End If
            If Not Tok.IsName Then Throw Syntax()
            Dim table As String = Take().Value
            While Tok.IsSymbol(".") AndAlso Peek(1).IsName
                Take()
                table = Take().Value
            End While
            Dim a As String = TableAlias()
            Dim s As New Source With {.Table = table, .Name = If(a, table), .JoinKind = joinKind}
            s.Sql = Quote(table) & If(a Is Nothing, "", " AS " & Quote(a))
            sources.Add(s)
            Return s.Sql
        End Function

        Private Function TableAlias() As String
            If Accept("AS") Then Return Take().Value
            If Tok.IsName AndAlso Not Tok.IsWord(Clause) Then Return Take().Value
            Return Nothing
        End Function

        ' ---- INSERT, UPDATE, DELETE ----

        Private Function InsertStatement() As String
            Expect("INSERT")
            Expect("INTO")
            If Not Tok.IsName Then Throw Syntax()
            Dim sb As New StringBuilder("INSERT INTO ")
            sb.Append(Quote(Take().Value))
            If Tok.IsSymbol("(") AndAlso Not Peek(1).IsWord("SELECT") Then
                Take()
                sb.Append(" (")
                Dim first As Boolean = True
                Do
                    If Not first Then sb.Append(", ")
                    first = False
                    sb.Append(Quote(ColumnName()))
                Loop While AcceptSymbol(",")
                ExpectSymbol(")")
                sb.Append(")")
            End If
            If Accept("VALUES") Then
                ExpectSymbol("(")
                sb.Append(" VALUES (")
                Dim first As Boolean = True
                Do
                    If Not first Then sb.Append(", ")
                    first = False
                    sb.Append(Expression().Sql)
                Loop While AcceptSymbol(",")
                ExpectSymbol(")")
                sb.Append(")")
            Else
                sb.Append(" ").Append(SelectStatement())
            End If
            Return sb.ToString()
        End Function

        ''' <summary>A column name, possibly qualified (the qualifier is dropped).</summary>
        Private Function ColumnName(Optional ByRef qualifier As String = Nothing) As String
            If Not Tok.IsName Then Throw Syntax()
            Dim name As String = Take().Value
            qualifier = Nothing
            While Tok.IsSymbol(".") AndAlso Peek(1).IsName
                Take()
                qualifier = name
                name = Take().Value
            End While
            Return name
        End Function

        Private Function UpdateStatement() As String
            Expect("UPDATE")
            Dim sources As New List(Of Source)
            Dim fromText As String = FromList(sources)
            Expect("SET")
            Dim targets As New List(Of String)
            Dim qualifiers As New List(Of String)
            Dim values As New List(Of String)
            Do
                Dim q As String = Nothing
                targets.Add(ColumnName(q))
                qualifiers.Add(q)
                ExpectSymbol("=")
                values.Add(Expression().Sql)
            Loop While AcceptSymbol(",")
            Dim where As String = Nothing
            If Accept("WHERE") Then where = Expression().Sql
            Dim sb As New StringBuilder("UPDATE ")
            Dim target As Source = sources(0)
            If sources.Count > 1 Then
                For Each s As Source In sources
                    ' Jet can update over a LEFT or RIGHT join. Here any outer join, like any
                    ' sub-query source, makes the UPDATE fail as not updateable.
                    If s.Table Is Nothing OrElse (s.JoinKind <> "INNER" AndAlso s.JoinKind <> ",") Then Throw New OleDbException("Operation must use an updateable query.", JetSql.E_FAIL)
                Next
                For Each q As String In qualifiers
                    If q Is Nothing Then Continue For
                    For Each s As Source In sources
                        If String.Equals(s.Name, q, StringComparison.OrdinalIgnoreCase) Then target = s
                    Next
                    ' Only the first qualified SET column picks the table to update, and every SET
                    ' column is written to that table. Jet can set columns of several joined
                    ' tables in one UPDATE.
                    Exit For
                Next
            End If
            sb.Append(target.Sql).Append(" SET ")
            For i As Integer = 0 To targets.Count - 1
                If i > 0 Then sb.Append(", ")
                sb.Append(Quote(targets(i))).Append(" = ").Append(values(i))
            Next
            Dim conds As New List(Of String)
            If sources.Count > 1 Then
                Dim others As New List(Of String)
                For Each s As Source In sources
                    If s IsNot target Then others.Add(s.Sql)
                    If s.OnSql IsNot Nothing Then conds.Add(s.OnSql)
                Next
                sb.Append(" FROM ").Append(String.Join(", ", others))
            End If
            If where IsNot Nothing Then conds.Add(where)
            If conds.Count > 0 Then sb.Append(" WHERE ").Append(String.Join(" AND ", conds))
            Return sb.ToString()
        End Function

        Private Function DeleteStatement() As String
            Expect("DELETE")
            Dim targetName As String = Nothing
            If AcceptSymbol("*") Then
            ElseIf Tok.IsName AndAlso Not Tok.IsWord("FROM") Then
                targetName = Take().Value
                If AcceptSymbol(".") Then ExpectSymbol("*")
            End If
            Expect("FROM")
            Dim sources As New List(Of Source)
            Dim fromText As String = FromList(sources)
            Dim where As String = Nothing
            If Accept("WHERE") Then where = Expression().Sql
            If sources.Count = 1 AndAlso sources(0).Table IsNot Nothing Then
                Return "DELETE FROM " & sources(0).Sql & If(where Is Nothing, "", " WHERE " & where)
            End If
            Dim target As Source = sources(0)
            If targetName IsNot Nothing Then
                For Each s As Source In sources
                    If String.Equals(s.Name, targetName, StringComparison.OrdinalIgnoreCase) Then target = s
                Next
            End If
            If target.Table Is Nothing Then Throw New OleDbException("Could not delete from specified tables.", JetSql.E_FAIL)
            Return "DELETE FROM " & Quote(target.Table) & " WHERE rowid IN (SELECT " & Quote(target.Name) & ".rowid FROM " & fromText &
                If(where Is Nothing, "", " WHERE " & where) & ")"
        End Function

        ' ---- Expressions (Jet precedence: OR < AND < NOT < comparison < & < + - < Mod < \ < * / < unary - < ^) ----

        Private Function Expression() As Expr
            Dim left As Expr = AndExpr()
            Do
                If Accept("OR") Then
                    left = New Expr("(" & left.Sql & " OR " & AndExpr().Sql & ")", Kind.Num)
                ElseIf Accept("XOR") Then
                    left = New Expr("(CASE WHEN (" & left.Sql & ") <> (" & AndExpr().Sql & ") THEN -1 ELSE 0 END)", Kind.Num)
                Else
                    Return left
                End If
            Loop
        End Function

        Private Function AndExpr() As Expr
            Dim left As Expr = NotExpr()
            While Accept("AND")
                left = New Expr("(" & left.Sql & " AND " & NotExpr().Sql & ")", Kind.Num)
            End While
            Return left
        End Function

        Private Function NotExpr() As Expr
            If Accept("NOT") Then Return New Expr("(NOT " & NotExpr().Sql & ")", Kind.Num)
            Return Comparison()
        End Function

        Private Function Comparison() As Expr
            Dim left As Expr = Concatenation()
            Do
                Dim negate As Boolean = False
                If Tok.Kind = JetToken.Kinds.Symbol AndAlso (Tok.Value = "=" OrElse Tok.Value = "<>" OrElse Tok.Value = "<" OrElse Tok.Value = ">" OrElse Tok.Value = "<=" OrElse Tok.Value = ">=") Then
                    Dim op As String = Take().Value
                    Dim right As Expr = Concatenation()
                    ' SQLite's NOCASE folds only the ASCII letters A to Z. Jet ignores case for
                    ' letters outside ASCII as well, so those comparisons can differ.
                    left = New Expr("(" & left.Sql & " " & op & " " & right.Sql & " COLLATE NOCASE)", Kind.Num)
                    Continue Do
                End If
                If Tok.IsWord("IS") Then
                    Take()
                    Dim negated As Boolean = Accept("NOT")
                    Expect("NULL")
                    left = New Expr("(" & left.Sql & If(negated, " IS NOT NULL)", " IS NULL)"), Kind.Num)
                    Continue Do
                End If
                If Tok.IsWord("NOT") AndAlso Peek(1).IsWord("LIKE", "BETWEEN", "IN") Then
                    Take()
                    negate = True
                End If
                If Accept("LIKE") Then
                    Dim pattern As Expr = Concatenation()
                    ' Through OLE DB, Jet's LIKE takes the ANSI wildcards % and _ and ignores case, as SQLite's does.
                    left = New Expr("(" & left.Sql & If(negate, " NOT", "") & " LIKE " & pattern.Sql & ")", Kind.Num)
                ElseIf Accept("BETWEEN") Then
                    Dim low As Expr = Concatenation()
                    Expect("AND")
                    Dim high As Expr = Concatenation()
                    left = New Expr("(" & left.Sql & If(negate, " NOT", "") & " BETWEEN " & low.Sql & " AND " & high.Sql & " COLLATE NOCASE)", Kind.Num)
                ElseIf Accept("IN") Then
                    ExpectSymbol("(")
                    Dim list As String
                    If Tok.IsWord("SELECT") Then
                        list = SelectStatement()
                    Else
                        Dim items As New List(Of String)
                        Do
                            items.Add(Expression().Sql)
                        Loop While AcceptSymbol(",")
                        list = String.Join(", ", items)
                    End If
                    ExpectSymbol(")")
                    left = New Expr("(" & left.Sql & " COLLATE NOCASE" & If(negate, " NOT", "") & " IN (" & list & "))", Kind.Num)
                Else
                    If negate Then Throw Syntax()
                    Return left
                End If
            Loop
        End Function

        Private Function Concatenation() As Expr
            Dim left As Expr = Additive()
            While AcceptSymbol("&")
                left = New Expr("JETCAT(" & left.Sql & ", " & Additive().Sql & ")", Kind.Str)
            End While
            Return left
        End Function

        Private Function Additive() As Expr
            Dim left As Expr = Modulo()
            Do
                If AcceptSymbol("+") Then
                    Dim right As Expr = Modulo()
                    If left.Kind = Kind.Str OrElse right.Kind = Kind.Str Then
                        ' Jet's + joins strings and gives Null when either side is Null, as || does.
                        left = New Expr("(" & left.Sql & " || " & right.Sql & ")", Kind.Str)
                    ElseIf left.Kind = Kind.Num OrElse right.Kind = Kind.Num Then
                        left = New Expr("(" & left.Sql & " + " & right.Sql & ")", Kind.Num)
                    Else
                        left = New Expr("JETPLUS(" & left.Sql & ", " & right.Sql & ")", Kind.Unknown)
                    End If
                ElseIf AcceptSymbol("-") Then
                    left = New Expr("(" & left.Sql & " - " & Modulo().Sql & ")", Kind.Num)
                Else
                    Return left
                End If
            Loop
        End Function

        Private Function Modulo() As Expr
            Dim left As Expr = IntDivision()
            While Accept("MOD")
                left = New Expr("(CAST(ROUND(" & left.Sql & ") AS INTEGER) % CAST(ROUND(" & IntDivision().Sql & ") AS INTEGER))", Kind.Num)
            End While
            Return left
        End Function

        Private Function IntDivision() As Expr
            Dim left As Expr = Multiplicative()
            While AcceptSymbol("\")
                left = New Expr("(CAST(ROUND(" & left.Sql & ") AS INTEGER) / CAST(ROUND(" & Multiplicative().Sql & ") AS INTEGER))", Kind.Num)
            End While
            Return left
        End Function

        Private Function Multiplicative() As Expr
            Dim left As Expr = Unary()
            Do
                If AcceptSymbol("*") Then
                    left = New Expr("(" & left.Sql & " * " & Unary().Sql & ")", Kind.Num)
                ElseIf AcceptSymbol("/") Then
                    ' Dividing by zero gives NULL in SQLite, and the same holds for \ and Mod
                    ' below. Jet raises a division-by-zero error instead.
                    left = New Expr("(CAST(" & left.Sql & " AS REAL) / " & Unary().Sql & ")", Kind.Num)
                Else
                    Return left
                End If
            Loop
        End Function

        Private Function Unary() As Expr
            If AcceptSymbol("-") Then Return New Expr("(-" & Unary().Sql & ")", Kind.Num)
            If AcceptSymbol("+") Then Return Unary()
            Return Power()
        End Function

        Private Function Power() As Expr
            Dim left As Expr = Primary()
            While AcceptSymbol("^")
                left = New Expr("JETVBA('^', " & left.Sql & ", " & Primary().Sql & ")", Kind.Num)
            End While
            Return left
        End Function

        Private Function Primary() As Expr
            Dim x As JetToken = Tok
            Select Case x.Kind
                Case JetToken.Kinds.Number
                    Take()
                    Return New Expr(x.Value, Kind.Num)
                Case JetToken.Kinds.Text
                    Take()
                    Return New Expr(Literal(x.Value), Kind.Str)
                Case JetToken.Kinds.DateValue
                    Take()
                    Return New Expr(Literal(JetDate(x.Value)), Kind.Unknown)
                Case JetToken.Kinds.Param
                    Take()
                    _params += 1
                    Return New Expr("@p" & _params.ToString(CultureInfo.InvariantCulture), Kind.Unknown)
                Case JetToken.Kinds.Symbol
                    If x.Value = "(" Then
                        Take()
                        If Tok.IsWord("SELECT") Then
                            Dim inner As String = SelectStatement()
                            ExpectSymbol(")")
                            Return New Expr("(" & inner & ")", Kind.Unknown)
                        End If
                        Dim e As Expr = Expression()
                        ExpectSymbol(")")
                        Return New Expr("(" & e.Sql & ")", e.Kind, e.IsColumn)
                    ElseIf x.Value = "*" Then
                        Take()
                        Return New Expr("*", Kind.Unknown)
                    End If
                    Throw Syntax()
                Case JetToken.Kinds.Word
                    If x.IsWord("TRUE") AndAlso Not Peek(1).IsSymbol(".") Then
                        Take()
                        Return New Expr("-1", Kind.Num)
                    ElseIf x.IsWord("FALSE") AndAlso Not Peek(1).IsSymbol(".") Then
                        Take()
                        Return New Expr("0", Kind.Num)
                    ElseIf x.IsWord("NULL") Then
                        Take()
                        Return New Expr("NULL", Kind.Unknown)
                    ElseIf x.IsWord("@@IDENTITY") Then
                        Take()
                        Return New Expr("last_insert_rowid()", Kind.Num)
                    ElseIf x.IsWord("EXISTS") AndAlso Peek(1).IsSymbol("(") Then
                        Take()
                        Take()
                        Dim inner As String = SelectStatement()
                        ExpectSymbol(")")
                        Return New Expr("EXISTS (" & inner & ")", Kind.Num)
                    ElseIf Peek(1).IsSymbol("(") Then
                        Take()
                        Take()
                        Return FunctionCall(x.Value)
                    End If
                    If x.IsWord(Clause) Then Throw Syntax()
                    Return NameChain()
                Case JetToken.Kinds.Quoted
                    Return NameChain()
            End Select
            Throw Syntax()
        End Function

        Private Function NameChain() As Expr
            Dim sb As New StringBuilder(Quote(Take().Value))
            While Tok.IsSymbol(".") AndAlso Peek(1).IsName
                Take()
                sb.Append(".").Append(Quote(Take().Value))
            End While
            Return New Expr(sb.ToString(), Kind.Unknown, True)
        End Function

        ''' <summary>A Jet #date# literal as stored text.</summary>
        Friend Shared Function JetDate(text As String) As String
            Dim d As Date
            Dim s As String = text.Trim()
            If Not Date.TryParse(s, CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.NoCurrentDateDefault, d) Then
                Throw New OleDbException("Syntax error in date in query expression '#" & text & "#'.", JetSql.E_SYNTAX)
            End If
            ' A time alone is a time on Jet's day zero.
            If d.Date = Date.MinValue Then d = New Date(1899, 12, 30).Add(d.TimeOfDay)
            Return d.ToString(JetSql.DateFormat, CultureInfo.InvariantCulture)
        End Function

        Private Function FunctionCall(name As String) As Expr
            Dim args As New List(Of Expr)
            If Not AcceptSymbol(")") Then
                ' This stub accepts COUNT(DISTINCT x), SUM(DISTINCT x) and AVG(DISTINCT x). Jet
                ' does not allow DISTINCT inside an aggregate's parentheses.
                If Accept("DISTINCT") Then name = name & " DISTINCT"
                Do
                    args.Add(Expression())
                Loop While AcceptSymbol(",")
                ExpectSymbol(")")
            End If
            Dim a As New List(Of String)
            For Each e As Expr In args
                a.Add(e.Sql)
            Next
            Dim all As String = String.Join(", ", a)
            Select Case name.ToUpperInvariant()
                Case "IIF"
                    If args.Count <> 3 Then Throw WrongArguments(name)
                    Return New Expr("(CASE WHEN " & a(0) & " THEN " & a(1) & " ELSE " & a(2) & " END)",
                                    If(args(1).Kind = args(2).Kind, args(1).Kind, Kind.Unknown))
                Case "ISNULL"
                    If args.Count <> 1 Then Throw WrongArguments(name)
                    Return New Expr("(CASE WHEN " & a(0) & " IS NULL THEN -1 ELSE 0 END)", Kind.Num)
                Case "CHR", "CHRW", "CHR$"
                    Return New Expr("char(" & all & ")", Kind.Str)
                Case "ASC", "ASCW"
                    Return New Expr("unicode(" & all & ")", Kind.Num)
                Case "FORMAT", "FORMAT$"
                    If args.Count = 1 Then a.Add("NULL")
                    Return New Expr("JETFORMAT(" & a(0) & ", " & a(1) & ")", Kind.Str)
                Case "LEN"
                    Return New Expr("length(" & all & ")", Kind.Num)
                Case "UCASE", "UCASE$"
                    Return New Expr("upper(" & all & ")", Kind.Str)
                Case "LCASE", "LCASE$"
                    Return New Expr("lower(" & all & ")", Kind.Str)
                Case "TRIM", "TRIM$", "LTRIM", "LTRIM$", "RTRIM", "RTRIM$"
                    Return New Expr(name.ToLowerInvariant().TrimEnd("$"c) & "(" & all & ")", Kind.Str)
                Case "MID", "MID$"
                    Return New Expr("substr(" & all & ")", Kind.Str)
                Case "ABS"
                    Return New Expr("abs(" & all & ")", Kind.Num)
                Case "COUNT", "SUM", "AVG", "MIN", "MAX", "COUNT DISTINCT", "SUM DISTINCT", "AVG DISTINCT"
                    Dim f As String = name.ToUpperInvariant()
                    Dim distinct As Boolean = f.EndsWith(" DISTINCT")
                    If distinct Then f = f.Substring(0, f.Length - 9)
                    Return New Expr(f & "(" & If(distinct, "DISTINCT ", "") & all & ")", If(f = "COUNT", Kind.Num, If(args.Count = 1, args(0).Kind, Kind.Unknown)))
                Case "LEFT", "LEFT$", "RIGHT", "RIGHT$", "INSTR", "VAL", "CSTR", "CLNG", "CINT", "CDBL", "CSNG", "CCUR", "CDEC", "CDATE", "CVDATE",
                     "CBOOL", "CBYTE", "INT", "FIX", "SGN", "ROUND", "SQR", "EXP", "LOG", "NOW", "DATE", "DATE$", "TIME", "TIME$", "YEAR", "MONTH",
                     "DAY", "HOUR", "MINUTE", "SECOND", "WEEKDAY", "DATEADD", "DATEDIFF", "DATEPART", "DATESERIAL", "DATEVALUE", "TIMESERIAL",
                     "TIMEVALUE", "SPACE", "SPACE$", "STRING", "STRING$", "STRCOMP", "STR", "STR$", "HEX", "HEX$", "OCT", "OCT$", "REPLACE",
                     "STRREVERSE", "MONTHNAME", "WEEKDAYNAME", "ISNUMERIC", "ISDATE", "SIN", "COS", "TAN", "ATN"
                    Dim f As String = name.TrimEnd("$"c).ToUpperInvariant()
                    Dim k As Kind = Kind.Num
                    Select Case f
                        Case "LEFT", "RIGHT", "CSTR", "SPACE", "STRING", "STR", "HEX", "OCT", "REPLACE", "STRREVERSE", "MONTHNAME", "WEEKDAYNAME" : k = Kind.Str
                        Case "CDATE", "CVDATE", "NOW", "DATE", "TIME", "DATEADD", "DATESERIAL", "DATEVALUE", "TIMESERIAL", "TIMEVALUE" : k = Kind.Unknown
                    End Select
                    Return New Expr("JETVBA('" & f & "'" & If(a.Count > 0, ", " & all, "") & ")", k)
            End Select
            ' Jet's First, Last, StDev, StDevP, Var and VarP aggregates reach this line and fail
            ' as undefined functions, although Jet defines them.
            Throw New OleDbException("Undefined function '" & name & "' in expression.", JetSql.E_SYNTAX)
        End Function

        Private Shared Function WrongArguments(name As String) As OleDbException
            Return New OleDbException("Wrong number of arguments used with function in query expression '" & name & "'.", JetSql.E_SYNTAX)
        End Function
    End Class

End Namespace
