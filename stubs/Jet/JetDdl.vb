' Stand-in for Jet 4.0 DDL: CREATE TABLE, ALTER TABLE ADD/ALTER/DROP [COLUMN], ADD/DROP CONSTRAINT,
' CREATE [UNIQUE] INDEX ... ON t (...) [WITH PRIMARY], DROP TABLE, DROP INDEX ... ON t, over SQLite.
' Jet types (COUNTER/AUTOINCREMENT, YESNO/BIT, TEXT(n), MEMO/LONGTEXT, LONG, SHORT, BYTE, DOUBLE, SINGLE/REAL,
' CURRENCY, DECIMAL, DATETIME, GUID, BINARY, LONGBINARY) are kept as the declared SQLite types; text compares
' without case as in Jet; Yes/No stores -1/0 and never Null. What SQLite cannot alter in place (a new key or
' counter column, a changed column type, a dropped column) is done by rebuilding the table with its rows.
Imports System.Globalization
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetDdl

        Private NotInheritable Class Column
            Friend Name As String
            Friend Decl As String
            Friend NotNull As Boolean
            Friend DefaultSql As String
            Friend Auto As Boolean
            Friend PrimaryKey As Boolean
            Friend Unique As Boolean

            Friend ReadOnly Property IsText As Boolean
                Get
                    Return JetSql.ClrType(Decl) Is GetType(String)
                End Get
            End Property

            Friend ReadOnly Property IsYesNo As Boolean
                Get
                    Return JetSql.ClrType(Decl) Is GetType(Boolean)
                End Get
            End Property
        End Class

        Private NotInheritable Class Table
            Friend Name As String
            Friend Columns As New List(Of Column)
            Friend Key As New List(Of String)
            Friend Uniques As New List(Of List(Of String))

            Friend Function Find(name As String) As Column
                For Each c As Column In Columns
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Function
        End Class

        Private ReadOnly _db As SqliteConnection
        Private ReadOnly _t As List(Of JetToken)
        Private _pos As Integer

        Private Sub New(db As SqliteConnection, tokens As List(Of JetToken))
            _db = db
            _t = tokens
        End Sub

        Friend Shared Function IsDdl(tokens As List(Of JetToken)) As Boolean
            Return tokens(0).IsWord("CREATE", "ALTER", "DROP")
        End Function

        Friend Shared Sub Run(db As SqliteConnection, tokens As List(Of JetToken))
            Dim d As New JetDdl(db, tokens)
            d.Statement()
            If d.Tok.Kind <> JetToken.Kinds.End Then Throw d.Syntax()
        End Sub

        ' ---- tokens ----

        Private ReadOnly Property Tok As JetToken
            Get
                Return _t(_pos)
            End Get
        End Property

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

        Private Function Name() As String
            If Not Tok.IsName Then Throw Syntax()
            Return Take().Value
        End Function

        Private Function Syntax() As OleDbException
            Dim what As String = If(_t(0).IsWord("CREATE") AndAlso _t(1).IsWord("TABLE"), "CREATE TABLE",
                                 If(_t(0).IsWord("ALTER"), "ALTER TABLE", If(_t(0).IsWord("DROP"), "DROP TABLE", "CREATE INDEX")))
            Return New OleDbException("Syntax error in " & what & " statement.", JetSql.E_SYNTAX)
        End Function

        Private Shared Function Q(s As String) As String
            Return JetTranslator.Quote(s)
        End Function

        ' ---- statements ----

        Private Sub Statement()
            If Accept("CREATE") Then
                If Accept("TABLE") Then
                    CreateTable()
                    Return
                End If
                Dim unique As Boolean = Accept("UNIQUE")
                Expect("INDEX")
                CreateIndex(unique)
            ElseIf Accept("ALTER") Then
                Expect("TABLE")
                AlterTable()
            Else
                Expect("DROP")
                If Accept("TABLE") Then
                    Dim t As String = Name()
                    If Not TableExists(t) Then Throw New OleDbException("Table '" & t & "' does not exist.", JetSql.E_NOTABLE)
                    Exec("DROP TABLE " & Q(t))
                Else
                    Expect("INDEX")
                    Dim ix As String = Name()
                    Expect("ON")
                    Dim t As String = Name()
                    Dim stored As String = IndexName(t, ix)
                    If stored Is Nothing Then Throw New OleDbException("Invalid field definition '" & ix & "' in definition of index or relationship.", JetSql.E_FAIL)
                    Exec("DROP INDEX " & Q(stored))
                End If
            End If
        End Sub

        Private Sub CreateTable()
            Dim t As New Table With {.Name = Name()}
            ExpectSymbol("(")
            Do
                If Tok.IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN") Then
                    TableConstraint(t)
                Else
                    Dim c As Column = ColumnDef()
                    If t.Find(c.Name) IsNot Nothing Then Throw New OleDbException("Field '" & c.Name & "' already exists in table '" & t.Name & "'.", JetSql.E_FAIL)
                    t.Columns.Add(c)
                End If
            Loop While AcceptSymbol(",")
            ExpectSymbol(")")
            If TableExists(t.Name) Then Throw New OleDbException("Table '" & t.Name & "' already exists.", JetSql.E_FAIL)
            Normalize(t)
            Exec(CreateSql(t, t.Name))
            CreateCounters(t, t.Name)
        End Sub

        Private Sub CreateIndex(unique As Boolean)
            Dim ix As String = Name()
            Expect("ON")
            Dim t As String = Name()
            ExpectSymbol("(")
            Dim cols As New List(Of String)
            Dim parts As New List(Of String)
            Do
                Dim c As String = Name()
                cols.Add(c)
                If Accept("DESC") Then
                    parts.Add(Q(c) & " DESC")
                Else
                    Accept("ASC")
                    parts.Add(Q(c))
                End If
            Loop While AcceptSymbol(",")
            ExpectSymbol(")")
            Dim primary As Boolean = False
            If Accept("WITH") Then
                Do
                    If Accept("PRIMARY") Then
                        primary = True
                    ElseIf Accept("DISALLOW", "IGNORE") Then
                        ' DISALLOW NULL and IGNORE NULL are read and then ignored. The index
                        ' neither refuses Null keys nor leaves out rows that have them, as Jet's
                        ' would.
                        Expect("NULL")
                    Else
                        Throw Syntax()
                    End If
                Loop While Tok.IsWord("PRIMARY", "DISALLOW", "IGNORE")
            End If
            If Not TableExists(t) Then Throw New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & t & "'.  Make sure it exists and that its name is spelled correctly.", JetSql.E_NOTABLE)
            If IndexName(t, ix) IsNot Nothing Then Throw New OleDbException("Index '" & ix & "' already exists.", JetSql.E_FAIL)
            Dim model As Table = ReadTable(t)
            For Each c As String In cols
                If model.Find(c) Is Nothing Then Throw New OleDbException("Invalid field definition '" & c & "' in definition of index or relationship.", JetSql.E_FAIL)
            Next
            If primary Then
                ' SetKey replaces a key the table already has without complaint, whereas Jet
                ' refuses a second primary key.
                SetKey(model, cols)
                Rebuild(model)
            Else
                Exec("CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & Q(t & "." & ix) & " ON " & Q(t) & " (" & String.Join(", ", parts) & ")")
            End If
        End Sub

        Private Sub AlterTable()
            Dim tn As String = Name()
            If Not TableExists(tn) Then Throw New OleDbException("The Microsoft Jet database engine cannot find the input table or query '" & tn & "'.  Make sure it exists and that its name is spelled correctly.", JetSql.E_NOTABLE)
            Dim t As Table = ReadTable(tn)
            If Accept("ADD") Then
                If Tok.IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN") Then
                    TableConstraint(t)
                    Rebuild(t)
                    Return
                End If
                Accept("COLUMN")
                Dim added As New List(Of Column)
                Do
                    Dim c As Column = ColumnDef()
                    If t.Find(c.Name) IsNot Nothing Then Throw New OleDbException("Field '" & c.Name & "' already exists in table '" & tn & "'.", JetSql.E_FAIL)
                    If c.PrimaryKey AndAlso t.Key.Count > 0 Then Throw New OleDbException("Primary key already exists.", JetSql.E_FAIL)
                    t.Columns.Add(c)
                    added.Add(c)
                Loop While AcceptSymbol(",")
                ' Rows already there get Null in the new column, so Required is only enforced on an empty table.
                Dim hasRows As Boolean = TableHasRows(tn)
                Dim simple As Boolean = True
                For Each c As Column In added
                    If hasRows AndAlso c.NotNull AndAlso c.DefaultSql Is Nothing AndAlso Not c.IsYesNo AndAlso Not c.Auto AndAlso Not c.PrimaryKey Then c.NotNull = False
                    If c.PrimaryKey OrElse c.Auto OrElse c.Unique OrElse (c.NotNull AndAlso c.DefaultSql Is Nothing AndAlso Not c.IsYesNo) Then simple = False
                Next
                If simple Then
                    For Each c As Column In added
                        Exec("ALTER TABLE " & Q(tn) & " ADD COLUMN " & ColumnSql(c, False))
                    Next
                Else
                    Normalize(t)
                    Rebuild(t)
                End If
            ElseIf Accept("ALTER") Then
                Accept("COLUMN")
                Dim c As Column = ColumnDef()
                Dim old As Column = t.Find(c.Name)
                If old Is Nothing Then Throw New OleDbException("Cannot find field '" & c.Name & "' in table '" & tn & "'.", JetSql.E_FAIL)
                c.Name = old.Name
                Dim inKey As Boolean = t.Key.Exists(Function(k) String.Equals(k, c.Name, StringComparison.OrdinalIgnoreCase))
                If c.PrimaryKey AndAlso Not inKey Then
                    If t.Key.Count > 0 Then Throw New OleDbException("Primary key already exists.", JetSql.E_FAIL)
                    t.Key.Add(c.Name)
                End If
                c.PrimaryKey = False
                If TableHasRows(tn) AndAlso c.NotNull AndAlso Not c.IsYesNo AndAlso Not inKey AndAlso HasNulls(tn, c.Name) Then c.NotNull = False
                t.Columns(t.Columns.IndexOf(old)) = c
                Normalize(t)
                Rebuild(t)
            ElseIf Accept("DROP") Then
                If Accept("CONSTRAINT") Then
                    Dim cn As String = Name()
                    Dim stored As String = IndexName(tn, cn)
                    If stored IsNot Nothing Then
                        Exec("DROP INDEX " & Q(stored))
                    ElseIf t.Key.Count > 0 Then
                        t.Key.Clear()
                        For Each c As Column In t.Columns
                            c.PrimaryKey = False
                        Next
                        Rebuild(t)
                    Else
                        Throw New OleDbException("CHECK constraint '" & cn & "' does not exist.", JetSql.E_FAIL)
                    End If
                    Return
                End If
                Accept("COLUMN")
                Dim cn2 As String = Name()
                Dim col As Column = t.Find(cn2)
                If col Is Nothing Then Throw New OleDbException("Cannot find field '" & cn2 & "' in table '" & tn & "'.", JetSql.E_FAIL)
                If t.Columns.Count > 1 AndAlso Not t.Key.Contains(col.Name) AndAlso Not col.Auto Then
                    ' SQLite drops a column in place unless an index or constraint uses it.
                    Try
                        Exec("ALTER TABLE " & Q(tn) & " DROP COLUMN " & Q(col.Name))
                        Return
                    Catch ex As SqliteException
                    End Try
                End If
                t.Columns.Remove(col)
                If t.Columns.Count = 0 Then Throw New OleDbException("A table must have at least one field.", JetSql.E_FAIL)
                ' Jet refuses to delete a field that is part of an index. Here the key and unique
                ' constraints naming the column are dropped with it, and the rebuild discards any
                ' other index on it.
                t.Key.RemoveAll(Function(k) String.Equals(k, col.Name, StringComparison.OrdinalIgnoreCase))
                t.Uniques.RemoveAll(Function(u) u.Exists(Function(k) String.Equals(k, col.Name, StringComparison.OrdinalIgnoreCase)))
                Rebuild(t)
            Else
                Throw Syntax()
            End If
        End Sub

        ' ---- definitions ----

        Private Function ColumnDef() As Column
            Dim c As New Column With {.Name = Name()}
            TypeDef(c)
            Do
                If Accept("NOT") Then
                    Expect("NULL")
                    c.NotNull = True
                ElseIf Accept("NULL") Then
                ElseIf Accept("DEFAULT") Then
                    c.DefaultSql = DefaultValue()
                ElseIf Accept("PRIMARY") Then
                    Expect("KEY")
                    c.PrimaryKey = True
                ElseIf Accept("UNIQUE") Then
                    c.Unique = True
                ElseIf Accept("CONSTRAINT") Then
                    Name()
                    If Accept("PRIMARY") Then
                        Expect("KEY")
                        c.PrimaryKey = True
                    ElseIf Accept("UNIQUE") Then
                        c.Unique = True
                    ElseIf Accept("NOT") Then
                        Expect("NULL")
                        c.NotNull = True
                    ElseIf Tok.IsWord("REFERENCES") Then
                        SkipReferences()
                    Else
                        Throw Syntax()
                    End If
                ElseIf Tok.IsWord("REFERENCES") Then
                    SkipReferences()
                ElseIf Accept("WITH") Then
                    If Not Accept("COMPRESSION", "COMP") Then Throw Syntax()
                Else
                    Exit Do
                End If
            Loop
            Return c
        End Function

        ''' <summary>
        ''' References are parsed and thrown away. No relationship is recorded, so referential
        ''' integrity and cascades are never enforced, unlike Jet.
        ''' </summary>
        Private Sub SkipReferences()
            Expect("REFERENCES")
            Name()
            If AcceptSymbol("(") Then
                Do
                    Name()
                Loop While AcceptSymbol(",")
                ExpectSymbol(")")
            End If
            While Accept("ON")
                Accept("UPDATE", "DELETE")
                If Not Accept("CASCADE") Then
                    Expect("SET")
                    Expect("NULL")
                End If
            End While
        End Sub

        Private Function DefaultValue() As String
            Dim neg As Boolean = AcceptSymbol("-")
            Dim x As JetToken = Take()
            Select Case x.Kind
                Case JetToken.Kinds.Number : Return If(neg, "-", "") & x.Value
                Case JetToken.Kinds.Text : Return "'" & x.Value.Replace("'", "''") & "'"
                Case JetToken.Kinds.DateValue : Return "'" & JetTranslator.JetDate(x.Value) & "'"
                Case JetToken.Kinds.Word
                    If x.IsWord("TRUE", "YES") Then Return "-1"
                    If x.IsWord("FALSE", "NO") Then Return "0"
                    If x.IsWord("NULL") Then Return Nothing
            End Select
            Throw Syntax()
        End Function

        Private Sub TypeDef(c As Column)
            If Tok.Kind <> JetToken.Kinds.Word Then Throw Syntax()
            Dim w As String = Take().Value.ToUpperInvariant()
            If w = "DOUBLE" Then Accept("PRECISION")
            If (w = "CHARACTER" OrElse w = "CHAR") AndAlso Accept("VARYING") Then w = "VARCHAR"
            If w = "NATIONAL" Then
                w = Take().Value.ToUpperInvariant()
                If Accept("VARYING") Then w = "VARCHAR"
            End If
            Dim size As New List(Of String)
            If AcceptSymbol("(") Then
                Do
                    If Tok.Kind <> JetToken.Kinds.Number Then Throw Syntax()
                    size.Add(Take().Value)
                Loop While AcceptSymbol(",")
                ExpectSymbol(")")
            End If
            Select Case w
                Case "TEXT", "VARCHAR", "CHAR", "CHARACTER", "NVARCHAR", "NCHAR", "STRING", "ALPHANUMERIC"
                    c.Decl = "TEXT(" & If(size.Count > 0, size(0), "255") & ")"
                Case "MEMO", "LONGTEXT", "NOTE", "NTEXT", "LONGCHAR"
                    c.Decl = "LONGTEXT"
                ' A seed and increment in parentheses, as in COUNTER(100, 5), are read by the size
                ' loop above and then ignored. Numbering always starts at 1 and steps by 1.
                Case "COUNTER", "AUTOINCREMENT", "IDENTITY"
                    c.Decl = "INTEGER"
                    c.Auto = True
                Case "LONG", "INTEGER", "INT", "INTEGER4"
                    c.Decl = "LONG"
                Case "SHORT", "SMALLINT", "INTEGER2"
                    c.Decl = "SHORT"
                Case "BYTE", "TINYINT", "INTEGER1"
                    c.Decl = "BYTE"
                Case "YESNO", "BIT", "LOGICAL", "LOGICAL1", "BOOLEAN"
                    c.Decl = "YESNO"
                Case "DOUBLE", "FLOAT", "FLOAT8", "NUMBER", "IEEEDOUBLE"
                    c.Decl = "DOUBLE"
                Case "SINGLE", "REAL", "FLOAT4", "IEEESINGLE"
                    c.Decl = "SINGLE"
                Case "CURRENCY", "MONEY"
                    c.Decl = "CURRENCY"
                Case "DECIMAL", "NUMERIC", "DEC"
                    c.Decl = "DECIMAL" & If(size.Count > 0, "(" & String.Join(",", size) & ")", "")
                Case "DATETIME", "DATE", "TIME", "TIMESTAMP"
                    c.Decl = "DATETIME"
                Case "GUID", "UNIQUEIDENTIFIER"
                    c.Decl = "GUID"
                Case "BINARY", "VARBINARY"
                    c.Decl = "BINARY(" & If(size.Count > 0, size(0), "255") & ")"
                Case "LONGBINARY", "OLEOBJECT", "GENERAL", "IMAGE"
                    c.Decl = "LONGBINARY"
                Case Else
                    Throw New OleDbException("Syntax error in field definition.", JetSql.E_SYNTAX)
            End Select
        End Sub

        ''' <summary>
        ''' A CHECK constraint, which Jet 4.0 accepts, is a syntax error here. Only PRIMARY KEY,
        ''' UNIQUE and FOREIGN KEY are read.
        ''' </summary>
        Private Sub TableConstraint(t As Table)
            If Accept("CONSTRAINT") Then Name()
            Dim cols As New List(Of String)
            If Accept("PRIMARY") Then
                Expect("KEY")
                ColumnList(cols, t)
                If t.Key.Count > 0 Then Throw New OleDbException("Primary key already exists.", JetSql.E_FAIL)
                SetKey(t, cols)
            ElseIf Accept("UNIQUE") Then
                ColumnList(cols, t)
                t.Uniques.Add(cols)
            ElseIf Accept("FOREIGN") Then
                Expect("KEY")
                ColumnList(cols, t)
                SkipReferences()
            Else
                Throw Syntax()
            End If
        End Sub

        Private Sub ColumnList(cols As List(Of String), t As Table)
            ExpectSymbol("(")
            Do
                Dim n As String = Name()
                Dim c As Column = t.Find(n)
                If c Is Nothing Then Throw New OleDbException("Invalid field definition '" & n & "' in definition of index or relationship.", JetSql.E_FAIL)
                cols.Add(c.Name)
                Accept("ASC", "DESC")
            Loop While AcceptSymbol(",")
            ExpectSymbol(")")
        End Sub

        Private Shared Sub SetKey(t As Table, cols As List(Of String))
            t.Key.Clear()
            t.Key.AddRange(cols)
            For Each c As Column In t.Columns
                c.PrimaryKey = False
            Next
        End Sub

        ''' <summary>Moves column-level PRIMARY KEY and UNIQUE into the table's key and unique lists.</summary>
        Private Shared Sub Normalize(t As Table)
            For Each c As Column In t.Columns
                If c.Unique Then t.Uniques.Add(New List(Of String) From {c.Name})
                c.Unique = False
                If c.PrimaryKey Then
                    If t.Key.Count > 0 AndAlso Not t.Key.Contains(c.Name) Then Throw New OleDbException("Primary key already exists.", JetSql.E_FAIL)
                    If Not t.Key.Contains(c.Name) Then t.Key.Add(c.Name)
                    c.PrimaryKey = False
                End If
            Next
        End Sub

        ''' <summary>The counter that is the table's single-column key becomes SQLite's autoincrementing rowid.</summary>
        Private Shared Function RowidColumn(t As Table) As Column
            If t.Key.Count = 1 Then
                Dim c As Column = t.Find(t.Key(0))
                If c IsNot Nothing AndAlso c.Auto Then Return c
            End If
            ' A counter in a table with no key also becomes the rowid, declared PRIMARY KEY.
            ' ReadTable later reports it as the table's key, whereas in Jet such a table has no
            ' primary key.
            If t.Key.Count = 0 Then
                For Each c As Column In t.Columns
                    If c.Auto Then Return c
                Next
            End If
            Return Nothing
        End Function

        Private Shared Function ColumnSql(c As Column, rowid As Boolean) As String
            Dim sb As New StringBuilder(Q(c.Name))
            If rowid Then Return sb.Append(" INTEGER PRIMARY KEY AUTOINCREMENT").ToString()
            sb.Append(" ").Append(If(c.Auto, "COUNTER", c.Decl))
            If c.IsYesNo Then
                ' Yes/No is never Null in Jet: a Null written to it becomes No.
                sb.Append(" NOT NULL ON CONFLICT REPLACE DEFAULT ").Append(If(c.DefaultSql, "0"))
            Else
                If c.NotNull AndAlso Not c.Auto Then sb.Append(" NOT NULL")
                If c.DefaultSql IsNot Nothing Then sb.Append(" DEFAULT ").Append(c.DefaultSql)
            End If
            ' SQLite's NOCASE folds only the ASCII letters A to Z. Text that differs only in the
            ' case of other letters, such as é and É, compares unequal here, unlike Jet.
            If c.IsText Then sb.Append(" COLLATE NOCASE")
            Return sb.ToString()
        End Function

        Private Shared Function CreateSql(t As Table, name As String) As String
            Dim rowid As Column = RowidColumn(t)
            Dim parts As New List(Of String)
            For Each c As Column In t.Columns
                ' Key columns are Required in Jet.
                If t.Key.Exists(Function(k) String.Equals(k, c.Name, StringComparison.OrdinalIgnoreCase)) Then c.NotNull = True
                parts.Add(ColumnSql(c, c Is rowid))
            Next
            If t.Key.Count > 0 AndAlso rowid Is Nothing Then
                parts.Add("PRIMARY KEY (" & String.Join(", ", t.Key.ConvertAll(Function(k) Q(k))) & ")")
            End If
            For Each u As List(Of String) In t.Uniques
                parts.Add("UNIQUE (" & String.Join(", ", u.ConvertAll(Function(k) Q(k))) & ")")
            Next
            Return "CREATE TABLE " & Q(name) & " (" & String.Join(", ", parts) & ")"
        End Function

        ''' <summary>A counter that is not the key is filled by a trigger with the next number.</summary>
        Private Sub CreateCounters(t As Table, name As String)
            Dim rowid As Column = RowidColumn(t)
            For Each c As Column In t.Columns
                If c.Auto AndAlso c IsNot rowid Then
                    Exec("CREATE TRIGGER " & Q("jet_counter_" & name & "_" & c.Name) & " AFTER INSERT ON " & Q(name) & " WHEN NEW." & Q(c.Name) &
                         " IS NULL BEGIN UPDATE " & Q(name) & " SET " & Q(c.Name) & " = (SELECT IFNULL(MAX(" & Q(c.Name) & "), 0) + 1 FROM " & Q(name) &
                         ") WHERE rowid = NEW.rowid; END")
                End If
            Next
        End Sub

        ' ---- the stored table ----

        Private Function TableExists(name As String) As Boolean
            Return Scalar("SELECT COUNT(*) FROM sqlite_master WHERE type IN ('table','view') AND name = @n COLLATE NOCASE", name) > 0
        End Function

        Private Function TableHasRows(name As String) As Boolean
            Using cmd As New SqliteCommand("SELECT EXISTS (SELECT 1 FROM " & Q(name) & ")", _db)
                Return Convert.ToInt64(cmd.ExecuteScalar()) <> 0
            End Using
        End Function

        Private Function HasNulls(table As String, column As String) As Boolean
            Using cmd As New SqliteCommand("SELECT EXISTS (SELECT 1 FROM " & Q(table) & " WHERE " & Q(column) & " IS NULL)", _db)
                Return Convert.ToInt64(cmd.ExecuteScalar()) <> 0
            End Using
        End Function

        ''' <summary>The stored name of index ix on table t (kept as "t.ix", since Jet index names are per table), or Nothing.</summary>
        Private Function IndexName(t As String, ix As String) As String
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'index' AND tbl_name = @t COLLATE NOCASE AND (name = @a COLLATE NOCASE OR name = @b COLLATE NOCASE)", _db)
                cmd.Parameters.Add(New SqliteParameter("@t", t))
                cmd.Parameters.Add(New SqliteParameter("@a", t & "." & ix))
                cmd.Parameters.Add(New SqliteParameter("@b", ix))
                Dim o As Object = cmd.ExecuteScalar()
                Return If(o Is Nothing OrElse TypeOf o Is DBNull, Nothing, CStr(o))
            End Using
        End Function

        Private Function Scalar(sql As String, name As String) As Long
            Using cmd As New SqliteCommand(sql, _db)
                cmd.Parameters.Add(New SqliteParameter("@n", name))
                Return Convert.ToInt64(cmd.ExecuteScalar())
            End Using
        End Function

        ''' <summary>
        ''' A failing statement comes out as SqliteException, not as the OleDbException a Jet
        ''' provider raises, so a caller that catches only OleDbException misses it.
        ''' </summary>
        Private Sub Exec(sql As String)
            Using cmd As New SqliteCommand(sql, _db)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Function ReadTable(name As String) As Table
            Dim t As New Table
            Dim createSql As String = ""
            Using cmd As New SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = @n COLLATE NOCASE", _db)
                cmd.Parameters.Add(New SqliteParameter("@n", name))
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    If r.Read() Then
                        t.Name = r.GetString(0)
                        createSql = If(r.IsDBNull(1), "", r.GetString(1))
                    End If
                End Using
            End Using
            Dim keys As New SortedList(Of Integer, String)
            Using cmd As New SqliteCommand("PRAGMA table_info(" & Q(t.Name) & ")", _db)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        Dim c As New Column With {.Name = Convert.ToString(r("name")), .Decl = Convert.ToString(r("type")),
                                                  .NotNull = Convert.ToInt64(r("notnull")) <> 0}
                        If Not TypeOf r("dflt_value") Is DBNull Then c.DefaultSql = Convert.ToString(r("dflt_value"))
                        Dim pk As Integer = Convert.ToInt32(r("pk"))
                        If pk > 0 Then keys.Add(pk, c.Name)
                        If c.Decl.Equals("COUNTER", StringComparison.OrdinalIgnoreCase) Then
                            c.Auto = True
                            c.Decl = "INTEGER"
                        End If
                        If c.Decl = "" Then c.Decl = "TEXT(255)"
                        t.Columns.Add(c)
                    End While
                End Using
            End Using
            t.Key.AddRange(keys.Values)
            If t.Key.Count = 1 Then
                Dim k As Column = t.Find(t.Key(0))
                If k.Decl.Equals("INTEGER", StringComparison.OrdinalIgnoreCase) Then k.Auto = True
            End If
            For Each c As Column In t.Columns
                If c.Auto Then c.NotNull = False
                If c.IsYesNo Then c.NotNull = False
            Next
            ' Unique constraints live in automatic indexes that have no SQL of their own.
            Dim uniqueIndexes As New List(Of String)
            Using cmd As New SqliteCommand("PRAGMA index_list(" & Q(t.Name) & ")", _db)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        If Convert.ToString(r("origin")) = "u" Then uniqueIndexes.Add(Convert.ToString(r("name")))
                    End While
                End Using
            End Using
            For Each ix As String In uniqueIndexes
                Dim cols As New List(Of String)
                Using cmd As New SqliteCommand("PRAGMA index_info(" & Q(ix) & ")", _db)
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            cols.Add(Convert.ToString(r("name")))
                        End While
                    End Using
                End Using
                t.Uniques.Add(cols)
            Next
            Return t
        End Function

        ''' <summary>Re-creates the table from the model and copies its rows, indexes and triggers across.</summary>
        Private Sub Rebuild(t As Table)
            Dim old As Table = ReadTable(t.Name)
            Dim extras As New List(Of String)
            Using cmd As New SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type IN ('index','trigger') AND tbl_name = @n COLLATE NOCASE AND sql IS NOT NULL", _db)
                cmd.Parameters.Add(New SqliteParameter("@n", t.Name))
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        If Not r.GetString(0).StartsWith("jet_counter_") Then extras.Add(r.GetString(1))
                    End While
                End Using
            End Using
            Dim common As New List(Of String)
            For Each c As Column In t.Columns
                If old.Find(c.Name) IsNot Nothing Then common.Add(Q(c.Name))
            Next
            Dim temp As String = t.Name & "__jet_rebuild"
            Exec("SAVEPOINT jet_rebuild")
            Try
                Exec("DROP TABLE IF EXISTS " & Q(temp))
                Exec(CreateSql(t, temp))
                If common.Count > 0 Then
                    Dim list As String = String.Join(", ", common)
                    Exec("INSERT INTO " & Q(temp) & " (" & list & ") SELECT " & list & " FROM " & Q(t.Name))
                End If
                Exec("DROP TABLE " & Q(t.Name))
                Exec("ALTER TABLE " & Q(temp) & " RENAME TO " & Q(t.Name))
                For Each sql As String In extras
                    Try
                        Exec(sql)
                    Catch ex As SqliteException
                        ' An index or trigger on a dropped column goes with it.
                    End Try
                Next
                CreateCounters(t, t.Name)
                Exec("RELEASE jet_rebuild")
            Catch
                Exec("ROLLBACK TO jet_rebuild")
                Exec("RELEASE jet_rebuild")
                Throw
            End Try
        End Sub
    End Class

End Namespace
