''' <summary>
''' Schema and version helpers for the backend, used by every update step and by the launcher.
''' Each member takes a closed or an open connection and leaves it as it found it. The DDL
''' members are safe to run again: an existing table or column counts as success.
''' </summary>
Public Class PTPADO

    Public Enum ColumnTypeEnum
        AutoNumberColumnType
        BooleanColumnType
        CurrencyColumnType
        DateColumnType
        DoubleColumnType
        IntegerColumnType
        MemoColumnType
        SingleColumnType
        TextColumnType
    End Enum

    ' The version stamp lives in its own one-row table, which every database version carries.
    Private Const VERSIONTABLE As String = "tblVersion"
    Private Const VERSIONCOLUMN As String = "Version"
    ' Jet cannot create a table without a column: AddTable makes this one and the first AddColumn
    ' drops it again.
    Private Const PLACEHOLDER As String = "PTPADO_NewTable"
    ' The registration row of the demo database carries these names.
    Private Const DEMOCOMPANY As String = "Demo Company Name"
    Private Const DEMOOWNER As String = "Demo User"

    Public Shared ReadOnly Property FrontEndVersion() As String
        Get
            ' The front end and this library are released together under one version number.
            Return App.CurrentVersion
        End Get
    End Property

    ''' <summary>
    ''' "d.dd" as stamped by the last update; "0.00" for a database that was never stamped.
    ''' </summary>
    Public Shared Property DatabaseVersion(ByVal connection As IDbConnection) As String
        Get
            Dim opened As Boolean = pOpen(connection)
            Try
                If pColumns(connection, VERSIONTABLE) Is Nothing Then Return "0.00"
                Dim value As Object = pScalar(connection, "SELECT [" & VERSIONCOLUMN & "] FROM [" & VERSIONTABLE & "]")
                If value Is Nothing OrElse IsDBNull(value) Then Return "0.00"
                Return CStr(value).Trim
            Finally
                If opened Then connection.Close()
            End Try
        End Get
        Set(ByVal Value As String)
            Dim opened As Boolean = pOpen(connection)
            Try
                AddTable(connection, VERSIONTABLE)
                AddColumn(connection, VERSIONTABLE, VERSIONCOLUMN, ColumnTypeEnum.TextColumnType, 10)
                pExecute(connection, "DELETE FROM [" & VERSIONTABLE & "]")
                pExecute(connection, "INSERT INTO [" & VERSIONTABLE & "] ([" & VERSIONCOLUMN & "]) VALUES (?)", Value)
            Finally
                If opened Then connection.Close()
            End Try
        End Set
    End Property

    Public Shared Function IsOlderVersion(ByVal version As String, ByVal reference As String) As Boolean
        Return pNumber(version) < pNumber(reference)
    End Function

    ''' <summary>
    ''' True when version is the reference or later, so a step sees its own version as applied.
    ''' </summary>
    Public Shared Function IsNewerVersion(ByVal version As String, ByVal reference As String) As Boolean
        Return pNumber(version) >= pNumber(reference)
    End Function

    ''' <summary>
    ''' The registration row is valid when its key is the licence key of its company, owner and
    ''' seats, the same test the register dialog makes.
    ''' </summary>
    Public Shared Function IsRegistered(ByVal connection As IDbConnection) As Boolean
        Dim row As Object() = pRegistration(connection)
        If row Is Nothing Then Return False
        Dim seats As Integer = If(IsDBNull(row(2)), 0, CInt(row(2)))
        Return BRIROTECRegistration.GetLicenseKey(pText(row(0)).Trim, pText(row(1)).Trim, seats).Equals(pText(row(3)).Trim)
    End Function

    Public Shared Function IsDemo(ByVal connection As IDbConnection) As Boolean
        Dim row As Object() = pRegistration(connection)
        If row Is Nothing Then Return False
        Return pText(row(0)).Trim = DEMOCOMPANY AndAlso pText(row(1)).Trim = DEMOOWNER
    End Function

    Public Shared Function AddTable(ByVal connection As IDbConnection, ByVal table As String) As Boolean
        Dim opened As Boolean = pOpen(connection)
        Try
            If pColumns(connection, table) Is Nothing Then
                pExecute(connection, "CREATE TABLE " & pBracket(table) & " ([" & PLACEHOLDER & "] LONG)")
            End If
            Return True
        Finally
            If opened Then connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' size 0 takes the type's default (255 for text); required is NOT NULL.
    ''' </summary>
    Public Shared Function AddColumn(ByVal connection As IDbConnection, ByVal table As String, ByVal column As String,
            Optional ByVal type As ColumnTypeEnum = ColumnTypeEnum.TextColumnType, Optional ByVal size As Integer = 0,
            Optional ByVal required As Boolean = False, Optional ByVal primaryKey As Boolean = False) As Boolean
        Dim opened As Boolean = pOpen(connection)
        Try
            Dim columns As List(Of String) = pColumns(connection, table)
            If columns IsNot Nothing AndAlso columns.Contains(pBare(column).ToUpperInvariant) Then Return True
            pExecute(connection, "ALTER TABLE " & pBracket(table) & " ADD COLUMN " & pColumnDefinition(column, type, size, required, primaryKey))
            If columns IsNot Nothing AndAlso columns.Contains(PLACEHOLDER.ToUpperInvariant) Then
                pExecute(connection, "ALTER TABLE " & pBracket(table) & " DROP COLUMN [" & PLACEHOLDER & "]")
            End If
            Return True
        Finally
            If opened Then connection.Close()
        End Try
    End Function

    Public Shared Function AlterColumn(ByVal connection As IDbConnection, ByVal table As String, ByVal column As String,
            Optional ByVal type As ColumnTypeEnum = ColumnTypeEnum.TextColumnType, Optional ByVal size As Integer = 0,
            Optional ByVal required As Boolean = False, Optional ByVal primaryKey As Boolean = False) As Boolean
        Dim opened As Boolean = pOpen(connection)
        Try
            pExecute(connection, "ALTER TABLE " & pBracket(table) & " ALTER COLUMN " & pColumnDefinition(column, type, size, required, primaryKey))
            Return True
        Finally
            If opened Then connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' columns is the index's column list as Jet takes it, e.g. "[Crew#]". An index of the same
    ''' name is dropped first, so a re-run rebuilds it.
    ''' </summary>
    Public Shared Function AddIndex(ByVal connection As IDbConnection, ByVal table As String, ByVal columns As String, ByVal indexName As String) As Boolean
        Dim opened As Boolean = pOpen(connection)
        Try
            Try
                pExecute(connection, "DROP INDEX " & pBracket(indexName) & " ON " & pBracket(table))
            Catch
                ' No such index yet.
            End Try
            pExecute(connection, "CREATE INDEX " & pBracket(indexName) & " ON " & pBracket(table) & " (" & columns & ")")
            Return True
        Finally
            If opened Then connection.Close()
        End Try
    End Function

    Private Shared Function pColumnDefinition(ByVal column As String, ByVal type As ColumnTypeEnum, ByVal size As Integer,
            ByVal required As Boolean, ByVal primaryKey As Boolean) As String
        Dim jetType As String
        Select Case type
            Case ColumnTypeEnum.AutoNumberColumnType : jetType = "COUNTER"
            Case ColumnTypeEnum.BooleanColumnType : jetType = "YESNO"
            Case ColumnTypeEnum.CurrencyColumnType : jetType = "CURRENCY"
            Case ColumnTypeEnum.DateColumnType : jetType = "DATETIME"
            Case ColumnTypeEnum.DoubleColumnType : jetType = "DOUBLE"
            Case ColumnTypeEnum.IntegerColumnType : jetType = "LONG"
            Case ColumnTypeEnum.MemoColumnType : jetType = "MEMO"
            Case ColumnTypeEnum.SingleColumnType : jetType = "SINGLE"
            Case Else : jetType = "TEXT(" & If(size > 0, size, 255) & ")"
        End Select
        Return pBracket(column) & " " & jetType & If(required, " NOT NULL", "") & If(primaryKey, " PRIMARY KEY", "")
    End Function

    ''' <summary>
    ''' The registration row (company, owner, seats, key), or Nothing when the table is empty.
    ''' </summary>
    Private Shared Function pRegistration(ByVal connection As IDbConnection) As Object()
        Dim opened As Boolean = pOpen(connection)
        Try
            Using cmd As IDbCommand = connection.CreateCommand()
                cmd.CommandText = "SELECT CompanyName, Owner, Seats, [Registration Code] FROM tblMyCompanyInformation"
                Using reader As IDataReader = cmd.ExecuteReader()
                    If Not reader.Read() Then Return Nothing
                    Dim values(3) As Object
                    reader.GetValues(values)
                    Return values
                End Using
            End Using
        Finally
            If opened Then connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Upper-cased column names of the table, or Nothing when there is no such table.
    ''' </summary>
    Private Shared Function pColumns(ByVal connection As IDbConnection, ByVal table As String) As List(Of String)
        Try
            Using cmd As IDbCommand = connection.CreateCommand()
                cmd.CommandText = "SELECT * FROM " & pBracket(table) & " WHERE 1=0"
                Using reader As IDataReader = cmd.ExecuteReader()
                    Dim names As New List(Of String)
                    For i As Integer = 0 To reader.FieldCount - 1
                        names.Add(reader.GetName(i).ToUpperInvariant)
                    Next
                    Return names
                End Using
            End Using
        Catch
            Return Nothing
        End Try
    End Function

    Private Shared Sub pExecute(ByVal connection As IDbConnection, ByVal sql As String, ByVal ParamArray values() As Object)
        Using cmd As IDbCommand = connection.CreateCommand()
            cmd.CommandText = sql
            For Each value As Object In values
                Dim p As IDbDataParameter = cmd.CreateParameter()
                p.Value = value
                cmd.Parameters.Add(p)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function pScalar(ByVal connection As IDbConnection, ByVal sql As String) As Object
        Using cmd As IDbCommand = connection.CreateCommand()
            cmd.CommandText = sql
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function pOpen(ByVal connection As IDbConnection) As Boolean
        If connection.State <> ConnectionState.Closed Then Return False
        connection.Open()
        Return True
    End Function

    Private Shared Function pBare(ByVal name As String) As String
        Return name.Trim.TrimStart("["c).TrimEnd("]"c)
    End Function

    Private Shared Function pBracket(ByVal name As String) As String
        Return "[" & pBare(name) & "]"
    End Function

    Private Shared Function pText(ByVal value As Object) As String
        Return If(value Is Nothing OrElse IsDBNull(value), String.Empty, CStr(value))
    End Function

    Private Shared Function pNumber(ByVal version As String) As Decimal
        Return Decimal.Parse(version, Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
