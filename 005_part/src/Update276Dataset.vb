' Gives code typed access to one row of the tblReports table. Each property reads or writes one
' column of the underlying DataRow through the column objects held by tabletblReports, converting
' the stored Object to String, Integer, Date, Boolean or Decimal. Reading a column that holds
' DBNull raises a StrongTypingException, so a caller that may meet a null value first asks the
' matching IsXNull function. The SetXNull methods are the only members here that store DBNull. All
' members work on the same row values, so a write through any setter is seen at once by later
' reads of that column.
Partial Public Class Update276Dataset
    Inherits Global.System.Data.DataSet

    Partial Public Class tblReportsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' String column _16. The getter converts the boxed cell with CType, which for an Object
        ''' source uses Visual Basic's runtime conversion rules. DBNull has no conversion to String,
        ''' so a null cell produces an InvalidCastException rather than Nothing or an empty string.
        ''' </summary>
        Public Property _16 As String
            Get
                ' The Try covers only the indexer read and the cast. Anything else the indexer
                ' throws, such as an ArgumentException for a column from another table, passes
                ' through unchanged.
                Try
                    Return CType(Me(Me.tabletblReports._16Column), String)
                Catch e As Global.System.InvalidCastException
                    ' Every InvalidCastException caught here is rethrown with the same DBNull
                    ' message, whatever its cause. The original exception stays available as
                    ' InnerException.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' The write goes through the DataRow indexer. The value lands in the row's current
                ' version and raises the table's column-change events, and RejectChanges can undo
                ' it until AcceptChanges is called.
                Me(Me.tabletblReports._16Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Works like _16, for column _17. For example, if the cell holds the text "A" the getter
        ''' returns "A"; if it holds DBNull the caller gets a StrongTypingException.
        ''' </summary>
        Public Property _17 As String
            Get
                Try
                    Return CType(Me(Me.tabletblReports._17Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' When the DataColumn has a MaxLength set, a longer string is rejected by the
                ' column itself with an ArgumentException, not by this setter.
                Me(Me.tabletblReports._17Column) = value
            End Set
        End Property

        ''' <summary>
        ''' String column _18, read and written with the same cast-and-wrap pattern as _16.
        ''' </summary>
        Public Property _18 As String
            Get
                Try
                    Return CType(Me(Me.tabletblReports._18Column), String)
                Catch e As Global.System.InvalidCastException
                    ' The wrapped exception is a System.Data.StrongTypingException, so callers
                    ' catching only InvalidCastException will not see it.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._18Column) = value
            End Set
        End Property

        ''' <summary>
        ''' String column _19. A getter call on a freshly added row throws if the column's default
        ''' value is DBNull.
        ''' </summary>
        Public Property _19 As String
            Get
                Try
                    Return CType(Me(Me.tabletblReports._19Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._19Column) = value
            End Set
        End Property

        ''' <summary>
        ''' String column _20, the last of the String-typed numbered columns in this group.
        ''' </summary>
        Public Property _20 As String
            Get
                Try
                    Return CType(Me(Me.tabletblReports._20Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._20Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _21. Integer is a value type, so a read can only return a number or
        ''' throw. Callers that must handle a missing value need a null test before reading.
        ''' </summary>
        Public Property _21 As Integer
            Get
                Try
                    ' CType from Object to Integer follows Visual Basic conversion rules. A boxed
                    ' Double 2.5 would become 2 and 3.5 would become 4, since rounding goes to
                    ' even. DBNull has no conversion and throws.
                    Return CType(Me(Me.tabletblReports._21Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' An argument of Nothing arrives here as 0, the Integer default. A setter call
                ' therefore never clears the cell to DBNull.
                Me(Me.tabletblReports._21Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _22, with the same read and write rules as _21.
        ''' </summary>
        Public Property _22 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._22Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._22Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _23. For example, a cell holding 42 returns 42.
        ''' </summary>
        Public Property _23 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._23Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._23Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _24, read and written like _21.
        ''' </summary>
        Public Property _24 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._24Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._24Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _25, read and written like _21.
        ''' </summary>
        Public Property _25 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._25Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._25Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _26. A failed read leaves the row unchanged, because the getter only
        ''' reads.
        ''' </summary>
        Public Property _26 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._26Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._26Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _27, read and written like _21.
        ''' </summary>
        Public Property _27 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._27Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._27Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _28, read and written like _21.
        ''' </summary>
        Public Property _28 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._28Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._28Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _29, read and written like _21.
        ''' </summary>
        Public Property _29 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._29Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._29Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column _30, the last Integer-typed numbered column before the Date group.
        ''' </summary>
        Public Property _30 As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports._30Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._30Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _31. A DBNull cell throws on read; no placeholder value is returned in its
        ''' place.
        ''' </summary>
        Public Property _31 As Date
            Get
                Try
                    ' The cast unboxes a stored Date directly. A stored string would go through
                    ' Visual Basic's date parsing, which depends on the current culture.
                    Return CType(Me(Me.tabletblReports._31Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' A Date argument of Nothing arrives as Date.MinValue and is stored as that real
                ' value, not as DBNull. A later IsNull check on this column would return False.
                Me(Me.tabletblReports._31Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _32, with the same rules as _31.
        ''' </summary>
        Public Property _32 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._32Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._32Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _33, read and written like _31.
        ''' </summary>
        Public Property _33 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._33Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._33Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _34, read and written like _31.
        ''' </summary>
        Public Property _34 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._34Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._34Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _35, read and written like _31.
        ''' </summary>
        Public Property _35 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._35Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._35Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _36. Any time-of-day part stored in the cell is returned unchanged.
        ''' </summary>
        Public Property _36 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._36Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._36Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _37, read and written like _31.
        ''' </summary>
        Public Property _37 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._37Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._37Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _38, read and written like _31.
        ''' </summary>
        Public Property _38 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._38Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._38Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _39, read and written like _31.
        ''' </summary>
        Public Property _39 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._39Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._39Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Date column _40, the last Date-typed numbered column.
        ''' </summary>
        Public Property _40 As Date
            Get
                Try
                    Return CType(Me(Me.tabletblReports._40Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._40Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _41. A read yields True or False or throws, never a third state. A flag
        ''' that may be unknown must be checked for null first.
        ''' </summary>
        Public Property _41 As Boolean
            Get
                Try
                    ' Under Visual Basic conversion rules, a stored number maps any nonzero value
                    ' to True and 0 to False. For example, 5 reads as True. DBNull does not
                    ' convert and throws.
                    Return CType(Me(Me.tabletblReports._41Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Nothing passed in becomes False, so this setter cannot record an unknown flag.
                Me(Me.tabletblReports._41Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _42, read and written like _41.
        ''' </summary>
        Public Property _42 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._42Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._42Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _43, read and written like _41.
        ''' </summary>
        Public Property _43 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._43Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._43Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _44, read and written like _41.
        ''' </summary>
        Public Property _44 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._44Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._44Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _45, read and written like _41.
        ''' </summary>
        Public Property _45 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._45Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._45Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _46, read and written like _41.
        ''' </summary>
        Public Property _46 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._46Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._46Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _47, read and written like _41.
        ''' </summary>
        Public Property _47 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._47Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._47Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _48, read and written like _41.
        ''' </summary>
        Public Property _48 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._48Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._48Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _49, read and written like _41.
        ''' </summary>
        Public Property _49 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._49Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._49Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Boolean column _50, the last Boolean-typed numbered column.
        ''' </summary>
        Public Property _50 As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblReports._50Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._50Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _51. The value comes back at full Decimal precision without rounding; for
        ''' example, a cell holding 12.345 reads back as 12.345D.
        ''' </summary>
        Public Property _51 As Decimal
            Get
                Try
                    ' A stored Double would be converted to Decimal here, and a value outside
                    ' Decimal's range would raise an OverflowException. That exception is not
                    ' caught, so it is not wrapped as a StrongTypingException.
                    Return CType(Me(Me.tabletblReports._51Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                ' Nothing passed in becomes 0D, which is stored as a real zero rather than a null.
                Me(Me.tabletblReports._51Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _52, read and written like _51.
        ''' </summary>
        Public Property _52 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._52Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._52Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _53, read and written like _51.
        ''' </summary>
        Public Property _53 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._53Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._53Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _54, read and written like _51.
        ''' </summary>
        Public Property _54 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._54Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._54Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _55, read and written like _51.
        ''' </summary>
        Public Property _55 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._55Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._55Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _56, read and written like _51.
        ''' </summary>
        Public Property _56 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._56Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._56Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _57, read and written like _51.
        ''' </summary>
        Public Property _57 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._57Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._57Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _58, read and written like _51.
        ''' </summary>
        Public Property _58 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._58Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._58Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _59, read and written like _51.
        ''' </summary>
        Public Property _59 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._59Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._59Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal column _60, the last numbered typed property in this class.
        ''' </summary>
        Public Property _60 As Decimal
            Get
                Try
                    Return CType(Me(Me.tabletblReports._60Column), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports._60Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer column Category, read and written exactly like _21, with the same DBNull
        ''' behaviour and 0 for a Nothing argument.
        ''' </summary>
        Public Property Category As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblReports.CategoryColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblReports.CategoryColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns True when the Report_Types cell holds DBNull, using DataRow.IsNull on the row's
        ''' current values. Call it before reading that column through a typed accessor to avoid the
        ''' StrongTypingException.
        ''' </summary>
        Public Function IsReport_TypesNull() As Boolean
            Return Me.IsNull(Me.tabletblReports.Report_TypesColumn)
        End Function

        Public Sub SetReport_TypesNull()
            ' Convert.DBNull is DBNull.Value. Storing it marks the cell null, so
            ' IsReport_TypesNull returns True afterwards until a non-null value is written.
            Me(Me.tabletblReports.Report_TypesColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Project_Manager_ column, following the same IsNull pattern as
        ''' IsReport_TypesNull.
        ''' </summary>
        Public Function Is_Project_Manager_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Project_Manager_Column)
        End Function

        Public Sub Set_Project_Manager_Null()
            ' Like any indexer write, clearing the cell is tracked as a change and RejectChanges
            ' can undo it.
            Me(Me.tabletblReports._Project_Manager_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Party_Chief_ column.
        ''' </summary>
        Public Function Is_Party_Chief_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Party_Chief_Column)
        End Function

        Public Sub Set_Party_Chief_Null()
            ' After this call, Is_Party_Chief_Null returns True.
            Me(Me.tabletblReports._Party_Chief_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Employee_ column.
        ''' </summary>
        Public Function Is_Employee_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Employee_Column)
        End Function

        Public Sub Set_Employee_Null()
            ' Clears the _Employee_ cell to DBNull. This fails if the column's AllowDBNull is
            ' False.
            Me(Me.tabletblReports._Employee_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Project_Name_ column.
        ''' </summary>
        Public Function Is_Project_Name_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Project_Name_Column)
        End Function

        Public Sub Set_Project_Name_Null()
            ' Clears the _Project_Name_ cell to DBNull.
            Me(Me.tabletblReports._Project_Name_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _By_Date_ column.
        ''' </summary>
        Public Function Is_By_Date_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._By_Date_Column)
        End Function

        Public Sub Set_By_Date_Null()
            ' Clears the _By_Date_ cell to DBNull.
            Me(Me.tabletblReports._By_Date_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Sort_By_Status_ column.
        ''' </summary>
        Public Function Is_Sort_By_Status_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Sort_By_Status_Column)
        End Function

        Public Sub Set_Sort_By_Status_Null()
            ' Clears the _Sort_By_Status_ cell to DBNull.
            Me(Me.tabletblReports._Sort_By_Status_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Sort_By_Office_Required_ column.
        ''' </summary>
        Public Function Is_Sort_By_Office_Required_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Sort_By_Office_Required_Column)
        End Function

        Public Sub Set_Sort_By_Office_Required_Null()
            ' Clears the _Sort_By_Office_Required_ cell to DBNull.
            Me(Me.tabletblReports._Sort_By_Office_Required_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Sort_By_Field_Work_Required_ column.
        ''' </summary>
        Public Function Is_Sort_By_Field_Work_Required_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Sort_By_Field_Work_Required_Column)
        End Function

        Public Sub Set_Sort_By_Field_Work_Required_Null()
            ' Clears the _Sort_By_Field_Work_Required_ cell to DBNull.
            Me(Me.tabletblReports._Sort_By_Field_Work_Required_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the Report_Name column.
        ''' </summary>
        Public Function IsReport_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblReports.Report_NameColumn)
        End Function

        Public Sub SetReport_NameNull()
            ' Clears the Report_Name cell to DBNull.
            Me(Me.tabletblReports.Report_NameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the Survey_Type column.
        ''' </summary>
        Public Function IsSurvey_TypeNull() As Boolean
            Return Me.IsNull(Me.tabletblReports.Survey_TypeColumn)
        End Function

        Public Sub SetSurvey_TypeNull()
            ' Clears the Survey_Type cell to DBNull.
            Me(Me.tabletblReports.Survey_TypeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _Password_ column. It only reports whether the cell is DBNull and
        ''' never reads the value.
        ''' </summary>
        Public Function Is_Password_Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._Password_Column)
        End Function

        Public Sub Set_Password_Null()
            ' Clears the _Password_ cell to DBNull.
            Me(Me.tabletblReports._Password_Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the View column.
        ''' </summary>
        Public Function IsViewNull() As Boolean
            Return Me.IsNull(Me.tabletblReports.ViewColumn)
        End Function

        Public Sub SetViewNull()
            ' Clears the View cell to DBNull.
            Me(Me.tabletblReports.ViewColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the PassType column.
        ''' </summary>
        Public Function IsPassTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblReports.PassTypeColumn)
        End Function

        Public Sub SetPassTypeNull()
            ' Clears the PassType cell to DBNull.
            Me(Me.tabletblReports.PassTypeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _1 column. It returns True only for DBNull; an empty or zero value
        ''' counts as not null.
        ''' </summary>
        Public Function Is_1Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._1Column)
        End Function

        Public Sub Set_1Null()
            ' Clears the _1 cell to DBNull.
            Me(Me.tabletblReports._1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _2 column.
        ''' </summary>
        Public Function Is_2Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._2Column)
        End Function

        Public Sub Set_2Null()
            ' Clears the _2 cell to DBNull.
            Me(Me.tabletblReports._2Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Null test for the _3 column.
        ''' </summary>
        Public Function Is_3Null() As Boolean
            Return Me.IsNull(Me.tabletblReports._3Column)
        End Function

        Public Sub Set_3Null()
            ' Clears the _3 cell to DBNull, the last null helper in this class.
            Me(Me.tabletblReports._3Column) = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
