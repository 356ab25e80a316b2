' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb): connection, command, parameters, data reader,
' data adapter, command builder, transaction and exception, built on System.Data.Common over SQLite
' (Mono.Data.Sqlite). The .mdb/.mde named by "Data Source=" is a SQLite file; JetSql translates the Jet SQL.
' Friend, compiled as source into each project that uses OleDb, so it is bound before System.Data's own classes.
Imports System.Data.Common
Imports System.ComponentModel
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' An OleDbConnection parses its connection string and, on Open, passes the Data Source path to
    ''' JetSql.OpenFile. It keeps the SQLite connection it gets back and at most one
    ''' OleDbTransaction, which sends BEGIN, COMMIT or ROLLBACK on that connection. An OleDbCommand
    ''' runs only on an open connection and only with that connection's current transaction. It
    ''' rewrites TableDirect and StoredProcedure text, converts each input parameter value in
    ''' collection order through JetSql.ToStorage, and hands the SQL and values to JetSql.Execute,
    ''' which returns the OleDbDataReader. The adapter and the command builder route DbDataAdapter's
    ''' row-update events through typed event arguments, so the builder can supply the generated
    ''' commands.
    ''' </summary>
    Friend Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        IDispatch = 9
        [Error] = 10
        [Boolean] = 11
        [Variant] = 12
        IUnknown = 13
        [Decimal] = 14
        TinyInt = 16
        UnsignedTinyInt = 17
        UnsignedSmallInt = 18
        UnsignedInt = 19
        BigInt = 20
        UnsignedBigInt = 21
        Filetime = 64
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        PropVariant = 138
        VarNumeric = 139
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    ''' <summary>An error reported by the engine, with Jet's HRESULT in ErrorCode.</summary>
    <Serializable()>
    Friend NotInheritable Class OleDbException
        Inherits DbException

        Public Sub New(message As String, errorCode As Integer)
            MyBase.New(message, errorCode)
        End Sub

        Public Sub New(message As String, errorCode As Integer, inner As Exception)
            MyBase.New(message, inner)
            HResult = errorCode
        End Sub

        Public Overrides ReadOnly Property ErrorCode As Integer
            Get
                Return HResult
            End Get
        End Property
    End Class

    Friend NotInheritable Class OleDbConnection
        Inherits DbConnection
        Implements ICloneable

        Private _connectionString As String = ""
        Private _state As ConnectionState = ConnectionState.Closed
        Private _sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                If _state <> ConnectionState.Closed Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, "")
            End Set
        End Property

        ''' <summary>Value of a key of the connection string (keys compare without case), or "".</summary>
        Friend Function Setting(key As String) As String
            ' Splits on every semicolon, so a quoted value that holds one is cut short, and the
            ' first of two duplicate keys wins; the framework's connection-string parser keeps a
            ' quoted value whole and lets the last duplicate win.
            For Each part As String In _connectionString.Split(";"c)
                Dim i As Integer = part.IndexOf("="c)
                If i > 0 AndAlso String.Equals(part.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return part.Substring(i + 1).Trim().Trim(""""c, "'"c)
                End If
            Next
            Return ""
        End Function

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Setting("Data Source")
            End Get
        End Property

        Public ReadOnly Property Provider As String
            Get
                Return Setting("Provider")
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' This stub returns a fixed text, even while the connection is closed; the framework's
        ''' OleDbConnection asks the provider and throws InvalidOperationException when the
        ''' connection is closed.
        ''' </summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        ''' <summary>
        ''' Always 15 in this stub, because a Connect Timeout key in the connection string is never
        ''' read; the framework's OleDbConnection takes the value from that key.
        ''' </summary>
        Public Overrides ReadOnly Property ConnectionTimeout As Integer
            Get
                Return 15
            End Get
        End Property

        ''' <summary>The open SQLite connection (Nothing while closed).</summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return _sqlite
            End Get
        End Property

        Friend Property CurrentTransaction As OleDbTransaction

        Public Overrides Sub Open()
            If _state <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim source As String = DataSource
            ' Only Data Source is checked here, and the Provider key is never used to open the
            ' file; the framework's Open throws when the connection string names no provider.
            If source = "" Then Throw New OleDbException("No data source was given in the connection string.", JetSql.E_FAIL)
            _sqlite = JetSql.OpenFile(source)
            _state = ConnectionState.Open
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If _state = ConnectionState.Closed Then Return
            If CurrentTransaction IsNot Nothing Then CurrentTransaction.Abandon()
            _sqlite.Dispose()
            _sqlite = Nothing
            _state = ConnectionState.Closed
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New InvalidOperationException("The provider does not support ChangeDatabase.")
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return CType(BeginDbTransaction(IsolationLevel.ReadCommitted), OleDbTransaction)
        End Function

        Public Shadows Function BeginTransaction(isolationLevel As IsolationLevel) As OleDbTransaction
            Return CType(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            If _state <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            If CurrentTransaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            CurrentTransaction = New OleDbTransaction(Me, isolationLevel)
            Return CurrentTransaction
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbConnection(_connectionString)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Friend NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private _connection As OleDbConnection
        Private ReadOnly _level As IsolationLevel

        Friend Sub New(connection As OleDbConnection, level As IsolationLevel)
            _connection = connection
            _level = level
            Using cmd As New SqliteCommand("BEGIN", connection.Sqlite)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _level
            End Get
        End Property

        Public Overrides Sub Commit()
            Finish("COMMIT")
        End Sub

        Public Overrides Sub Rollback()
            Finish("ROLLBACK")
        End Sub

        Private Sub Finish(sql As String)
            If _connection Is Nothing Then Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            Using cmd As New SqliteCommand(sql, _connection.Sqlite)
                cmd.ExecuteNonQuery()
            End Using
            Abandon()
        End Sub

        ''' <summary>Detaches from the connection (a transaction left open is rolled back when the connection closes).</summary>
        Friend Sub Abandon()
            If _connection IsNot Nothing Then _connection.CurrentTransaction = Nothing
            _connection = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _connection IsNot Nothing AndAlso _connection.State = ConnectionState.Open Then Rollback()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Friend NotInheritable Class OleDbParameter
        Inherits DbParameter
        Implements ICloneable

        Private _name As String = ""
        Private _type As OleDbType = OleDbType.VarWChar
        Private _typeSet As Boolean
        Private _value As Object
        Private _direction As ParameterDirection = ParameterDirection.Input
        Private _sourceColumn As String = ""
        Private _sourceVersion As DataRowVersion = DataRowVersion.Current

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            _name = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            _name = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, sourceColumn As String)
            Me.New(name, dataType, size)
            Me.SourceColumn = sourceColumn
        End Sub

        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection,
                       isNullable As Boolean, precision As Byte, scale As Byte, srcColumn As String,
                       srcVersion As DataRowVersion, value As Object)
            Me.New(parameterName, dbType, size, srcColumn)
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.Precision = precision
            Me.Scale = scale
            SourceVersion = srcVersion
            Me.Value = value
        End Sub

        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection,
                       precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion,
                       sourceColumnNullMapping As Boolean, value As Object)
            Me.New(parameterName, dbType, size, direction, False, precision, scale, sourceColumn, sourceVersion, value)
            Me.SourceColumnNullMapping = sourceColumnNullMapping
        End Sub

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Property OleDbType As OleDbType
            Get
                Return _type
            End Get
            Set(value As OleDbType)
                _type = value
                _typeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Select Case _type
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.TinyInt, OleDbType.UnsignedTinyInt : Return DbType.Byte
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Currency : Return DbType.Currency
                    Case OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric : Return DbType.Decimal
                    Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp, OleDbType.Filetime : Return DbType.DateTime
                    Case OleDbType.DBTime : Return DbType.Time
                    Case OleDbType.Guid : Return DbType.Guid
                    Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
                    Case OleDbType.Variant : Return DbType.Object
                    Case Else : Return DbType.String
                End Select
            End Get
            Set(value As DbType)
                ' Unsigned types and SByte are widened to signed types, Date maps to DBTimeStamp,
                ' and the ANSI string types fall to VarWChar; the framework's OleDbParameter picks
                ' UnsignedSmallInt, UnsignedInt, UnsignedBigInt, TinyInt, DBDate and VarChar for
                ' these.
                Select Case value
                    Case DbType.Boolean : OleDbType = OleDbType.Boolean
                    Case DbType.Int32, DbType.UInt16 : OleDbType = OleDbType.Integer
                    Case DbType.Int16, DbType.SByte : OleDbType = OleDbType.SmallInt
                    Case DbType.Byte : OleDbType = OleDbType.UnsignedTinyInt
                    Case DbType.Int64, DbType.UInt32, DbType.UInt64 : OleDbType = OleDbType.BigInt
                    Case DbType.Single : OleDbType = OleDbType.Single
                    Case DbType.Double : OleDbType = OleDbType.Double
                    Case DbType.Currency : OleDbType = OleDbType.Currency
                    Case DbType.Decimal, DbType.VarNumeric : OleDbType = OleDbType.Decimal
                    Case DbType.Date, DbType.DateTime, DbType.DateTime2, DbType.DateTimeOffset : OleDbType = OleDbType.DBTimeStamp
                    Case DbType.Time : OleDbType = OleDbType.DBTime
                    Case DbType.Guid : OleDbType = OleDbType.Guid
                    Case DbType.Binary : OleDbType = OleDbType.VarBinary
                    Case DbType.Object : OleDbType = OleDbType.Variant
                    Case Else : OleDbType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        ''' <summary>
        ''' The type stays VarWChar even when a value is already set, until Value is assigned again;
        ''' the framework's ResetDbType drops the explicit type, so the type is inferred again from
        ''' the current value.
        ''' </summary>
        Public Overrides Sub ResetDbType()
            _type = OleDbType.VarWChar
            _typeSet = False
        End Sub

        Public Overrides Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                If Not _typeSet AndAlso value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                    _type = TypeFor(value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This widens in the same way as the DbType setter, so a UInt16 value gives Integer and a
        ''' UInt32 value gives BigInt; the framework infers UnsignedSmallInt and UnsignedInt for
        ''' these values.
        ''' </summary>
        Private Shared Function TypeFor(value As Object) As OleDbType
            Select Case Type.GetTypeCode(value.GetType())
                Case TypeCode.Boolean : Return OleDbType.Boolean
                Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                Case TypeCode.Int16, TypeCode.SByte : Return OleDbType.SmallInt
                Case TypeCode.Int32, TypeCode.UInt16 : Return OleDbType.Integer
                Case TypeCode.Int64, TypeCode.UInt32, TypeCode.UInt64 : Return OleDbType.BigInt
                Case TypeCode.Single : Return OleDbType.Single
                Case TypeCode.Double : Return OleDbType.Double
                Case TypeCode.Decimal : Return OleDbType.Decimal
                Case TypeCode.DateTime : Return OleDbType.DBTimeStamp
                Case TypeCode.String, TypeCode.Char : Return OleDbType.VarWChar
                Case Else
                    If TypeOf value Is Byte() Then Return OleDbType.VarBinary
                    If TypeOf value Is Guid Then Return OleDbType.Guid
                    Return OleDbType.Variant
            End Select
        End Function

        Public Overrides Property Direction As ParameterDirection
            Get
                Return _direction
            End Get
            Set(value As ParameterDirection)
                _direction = value
            End Set
        End Property

        Public Overrides Property IsNullable As Boolean
        Public Overrides Property Size As Integer
        Public Shadows Property Precision As Byte
        Public Shadows Property Scale As Byte
        Public Overrides Property SourceColumnNullMapping As Boolean

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim p As New OleDbParameter(_name, _type, Size, _direction, IsNullable, Precision, Scale, _sourceColumn, _sourceVersion, _value)
            p._typeSet = _typeSet
            p.SourceColumnNullMapping = SourceColumnNullMapping
            Return p
        End Function

        Public Overrides Function ToString() As String
            Return _name
        End Function
    End Class

    <ListBindable(False)>
    Friend NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
            ' Only this collection is searched, so one parameter can be added to the collections
            ' of two commands, which the framework refuses with this message; Insert and the Item
            ' setters skip even this check.
            If _items.Contains(value) Then Throw New ArgumentException("The OleDbParameter is already contained by another OleDbParameterCollection.")
            _items.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer, sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Overrides Sub AddRange(values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overloads Sub AddRange(values As OleDbParameter())
            For Each v As OleDbParameter In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            For i As Integer = 0 To _items.Count - 1
                If String.Equals(_items(i).ParameterName, parameterName, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            ' A parameter that is not in the collection is silently ignored here; the framework's
            ' Remove throws ArgumentException in that case.
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _items.RemoveAt(CheckedIndex(parameterName))
        End Sub

        Private Function CheckedIndex(parameterName As String) As Integer
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
            Return i
        End Function

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                Return _items(CheckedIndex(parameterName))
            End Get
            Set(value As OleDbParameter)
                _items(CheckedIndex(parameterName)) = value
            End Set
        End Property

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _items(CheckedIndex(parameterName))
        End Function

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _items(CheckedIndex(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    <DesignerCategory("code"), ToolboxItem(True)>
    Friend NotInheritable Class OleDbCommand
        Inherits DbCommand
        Implements ICloneable

        Private _text As String = ""
        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection
        Private _type As CommandType = CommandType.Text
        Private _timeout As Integer = 30
        Private _rowSource As UpdateRowSource = UpdateRowSource.Both

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            _transaction = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return _timeout
            End Get
            Set(value As Integer)
                _timeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return _type
            End Get
            Set(value As CommandType)
                _type = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean = True

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return _rowSource
            End Get
            Set(value As UpdateRowSource)
                _rowSource = value
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaction
            End Get
            Set(value As OleDbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, even with no connection or a closed one; the framework's Prepare throws
        ''' InvalidOperationException in those cases.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim c As New OleDbCommand(_text, _connection, _transaction)
            c._type = _type
            c._timeout = _timeout
            c._rowSource = _rowSource
            For Each p As OleDbParameter In _parameters
                c._parameters.Add(CType(p.Clone(), OleDbParameter))
            Next
            Return c
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using r As OleDbDataReader = Run("ExecuteNonQuery", CommandBehavior.Default)
                Return r.RecordsAffected
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = Run("ExecuteScalar", CommandBehavior.Default)
                If r.FieldCount > 0 AndAlso r.Read() Then Return r.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return Run("ExecuteReader", CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Return Run("ExecuteReader", behavior)
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return Run("ExecuteReader", behavior)
        End Function

        Private Function Run(method As String, behavior As CommandBehavior) As OleDbDataReader
            If _connection Is Nothing Then Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            If _connection.CurrentTransaction IsNot _transaction Then
                If _transaction Is Nothing Then Throw New InvalidOperationException(method & " requires the command to have a transaction when the connection assigned to the command is in a pending local transaction.  The Transaction property of the command has not been initialized.")
                Throw New InvalidOperationException("The transaction is either not associated with the current connection or has been completed.")
            End If
            Dim sql As String = _text
            Select Case _type
                Case CommandType.TableDirect : sql = "SELECT * FROM [" & _text & "]"
                Case CommandType.StoredProcedure : sql = "EXECUTE [" & _text & "]"
            End Select
            Dim values As New List(Of Object)
            For Each p As OleDbParameter In _parameters
                If p.Direction = ParameterDirection.Input OrElse p.Direction = ParameterDirection.InputOutput Then
                    If p.Value Is Nothing Then Throw New OleDbException("Parameter " & p.ParameterName & " has no default value.", JetSql.E_NOVALUE)
                    values.Add(JetSql.ToStorage(p.Value, p.OleDbType))
                End If
            Next
            Dim reader As OleDbDataReader = JetSql.Execute(_connection, sql, values, behavior)
            If (behavior And CommandBehavior.CloseConnection) <> 0 Then reader.CloseConnection = _connection
            Return reader
        End Function
    End Class

    ''' <summary>A forward-only reader over the rows of a result, read completely when the command runs
    ''' (so the SQLite statement never holds a lock while the caller reads).</summary>
    Friend NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _names As String()
        Private ReadOnly _types As Type()
        Private ReadOnly _typeNames As String()
        Private ReadOnly _rows As List(Of Object())
        Private ReadOnly _affected As Integer
        Private ReadOnly _schema As DataTable
        Private _pos As Integer = -1
        Private _closed As Boolean
        Friend CloseConnection As OleDbConnection

        Friend Sub New(names As String(), types As Type(), typeNames As String(), rows As List(Of Object()), affected As Integer, schema As DataTable)
            _names = names
            _types = types
            _typeNames = typeNames
            _rows = rows
            _affected = affected
            _schema = schema
        End Sub

        Private ReadOnly Property Current As Object()
            Get
                If _closed Then Throw New InvalidOperationException("Invalid attempt to read when reader is closed.")
                If _pos < 0 OrElse _pos >= _rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return _rows(_pos)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _affected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If _pos < _rows.Count Then _pos += 1
            Return _pos < _rows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            _pos = _rows.Count
            Return False
        End Function

        Public Overrides Sub Close()
            If _closed Then Return
            _closed = True
            If CloseConnection IsNot Nothing Then CloseConnection.Close()
        End Sub

        ''' <summary>The full schema (keys, base tables) when the command ran with KeyInfo or SchemaOnly, else names and types.</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            If _schema IsNot Nothing OrElse _names.Length = 0 Then Return _schema
            Dim t As New DataTable("SchemaTable")
            t.Columns.Add(SchemaTableColumn.ColumnName, GetType(String))
            t.Columns.Add(SchemaTableColumn.ColumnOrdinal, GetType(Integer))
            t.Columns.Add(SchemaTableColumn.ColumnSize, GetType(Integer))
            t.Columns.Add(SchemaTableColumn.DataType, GetType(Type))
            t.Columns.Add(SchemaTableColumn.ProviderType, GetType(Integer))
            t.Columns.Add(SchemaTableColumn.AllowDBNull, GetType(Boolean))
            t.Columns.Add(SchemaTableColumn.IsKey, GetType(Boolean))
            t.Columns.Add(SchemaTableColumn.IsUnique, GetType(Boolean))
            t.Columns.Add(SchemaTableColumn.IsLong, GetType(Boolean))
            For i As Integer = 0 To _names.Length - 1
                ' Every column is reported as nullable, not a key, not unique and of size -1; the
                ' framework's reader fills these values from the provider's column information.
                t.Rows.Add(_names(i), i, -1, _types(i), CInt(JetSql.OleDbTypeOf(_types(i))), True, False, False, False)
            Next
            Return t
        End Function

        Public Overrides Function GetName(ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            For i As Integer = 0 To _names.Length - 1
                If String.Equals(_names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _typeNames(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return Current(ordinal)
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim row As Object() = Current
            Dim n As Integer = Math.Min(values.Length, row.Length)
            Array.Copy(row, values, n)
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf Current(ordinal) Is DBNull
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return Convert.ToBoolean(Current(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(Current(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Dim data As Byte() = CType(Current(ordinal), Byte())
            If buffer Is Nothing Then Return data.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(Current(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Dim data As String = Convert.ToString(Current(ordinal))
            If buffer Is Nothing Then Return data.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            data.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(Current(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(Current(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(Current(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(Current(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Dim v As Object = Current(ordinal)
            If TypeOf v Is Guid Then Return CType(v, Guid)
            Return New Guid(Convert.ToString(v))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(Current(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(Current(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(Current(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return Convert.ToString(Current(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

    <DesignerCategory("code"), ToolboxItem(True)>
    Friend NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter
        Implements ICloneable

        Public Event RowUpdating As OleDbRowUpdatingEventHandler
        Public Event RowUpdated As OleDbRowUpdatedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Private Sub New(from As OleDbDataAdapter)
            MyBase.New(from)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatingEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatingEventArgs
            Return New OleDbRowUpdatingEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Function CreateRowUpdatedEvent(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            RaiseEvent RowUpdating(Me, CType(value, OleDbRowUpdatingEventArgs))
        End Sub

        Protected Overrides Sub OnRowUpdated(value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, CType(value, OleDbRowUpdatedEventArgs))
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbDataAdapter(Me)
        End Function
    End Class

    Friend Delegate Sub OleDbRowUpdatingEventHandler(sender As Object, e As OleDbRowUpdatingEventArgs)
    Friend Delegate Sub OleDbRowUpdatedEventHandler(sender As Object, e As OleDbRowUpdatedEventArgs)

    Friend NotInheritable Class OleDbRowUpdatingEventArgs
        Inherits RowUpdatingEventArgs

        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub

        Public Shadows Property Command As OleDbCommand
            Get
                Return CType(MyBase.Command, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.Command = value
            End Set
        End Property
    End Class

    Friend NotInheritable Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(dataRow As DataRow, command As IDbCommand, statementType As StatementType, tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub

        Public Shadows ReadOnly Property Command As OleDbCommand
            Get
                Return CType(MyBase.Command, OleDbCommand)
            End Get
        End Property
    End Class

    ''' <summary>Makes the INSERT, UPDATE and DELETE commands of a single-table SELECT, with positional ? parameters
    ''' and names quoted in brackets.</summary>
    Friend NotInheritable Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Public Shadows Property DataAdapter As OleDbDataAdapter
            Get
                Return CType(MyBase.DataAdapter, OleDbDataAdapter)
            End Get
            Set(value As OleDbDataAdapter)
                MyBase.DataAdapter = value
            End Set
        End Property

        Public Shadows Function GetInsertCommand() As OleDbCommand
            Return CType(MyBase.GetInsertCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetInsertCommand(useColumnsForParameterNames As Boolean) As OleDbCommand
            Return CType(MyBase.GetInsertCommand(useColumnsForParameterNames), OleDbCommand)
        End Function

        Public Shadows Function GetUpdateCommand() As OleDbCommand
            Return CType(MyBase.GetUpdateCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetUpdateCommand(useColumnsForParameterNames As Boolean) As OleDbCommand
            Return CType(MyBase.GetUpdateCommand(useColumnsForParameterNames), OleDbCommand)
        End Function

        Public Shadows Function GetDeleteCommand() As OleDbCommand
            Return CType(MyBase.GetDeleteCommand(), OleDbCommand)
        End Function

        Public Shadows Function GetDeleteCommand(useColumnsForParameterNames As Boolean) As OleDbCommand
            Return CType(MyBase.GetDeleteCommand(useColumnsForParameterNames), OleDbCommand)
        End Function

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, datarow As DataRow, statementType As StatementType, whereClause As Boolean)
            Dim p As OleDbParameter = CType(parameter, OleDbParameter)
            Dim t As Type = TryCast(datarow(SchemaTableColumn.DataType), Type)
            ' The OleDbType is derived from the schema row's .NET DataType; the framework's
            ' builder copies the ProviderType value of the schema row directly.
            If t IsNot Nothing Then p.OleDbType = JetSql.OleDbTypeOf(t)
            If Not TypeOf datarow(SchemaTableColumn.NumericPrecision) Is DBNull Then p.Precision = CByte(Math.Min(255, Convert.ToInt32(datarow(SchemaTableColumn.NumericPrecision))))
            If Not TypeOf datarow(SchemaTableColumn.NumericScale) Is DBNull Then p.Scale = CByte(Math.Min(255, Convert.ToInt32(datarow(SchemaTableColumn.NumericScale))))
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        ''' <summary>
        ''' Brackets are always used here, whatever QuotePrefix and QuoteSuffix are set to, and a
        ''' ']' inside the name is not doubled; the framework's builder uses the set quotes and
        ''' doubles an embedded suffix. UnquoteIdentifier below likewise leaves doubled brackets
        ''' unchanged.
        ''' </summary>
        Public Overrides Function QuoteIdentifier(unquotedIdentifier As String) As String
            Return "[" & unquotedIdentifier & "]"
        End Function

        Public Overrides Function UnquoteIdentifier(quotedIdentifier As String) As String
            If quotedIdentifier.StartsWith("[") AndAlso quotedIdentifier.EndsWith("]") Then Return quotedIdentifier.Substring(1, quotedIdentifier.Length - 2)
            Return quotedIdentifier
        End Function

        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim a As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
            ' The base class calls this once to detach the old adapter (still set) and once to attach the new one.
            If a Is MyBase.DataAdapter Then
                RemoveHandler a.RowUpdating, AddressOf OnRowUpdating
            Else
                AddHandler a.RowUpdating, AddressOf OnRowUpdating
            End If
        End Sub

        Private Sub OnRowUpdating(sender As Object, e As OleDbRowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
    End Class

End Namespace
