' Gives typed access to the fields of one PullDownLists row inside the Update276Dataset DataSet,
' so callers use named properties instead of indexing the row by column. Every property follows
' one pattern: it gets its DataColumn through the tablePullDownLists field and passes it to the
' DataRow indexer, so the row and that column must belong to the same table. Getters convert the
' stored Object to the property's String, Boolean, Integer, Decimal or Single type with CType. If
' that conversion raises InvalidCastException, the getter rethrows it as StrongTypingException
' with a DBNull message. Setters hand the value straight to the indexer, which leaves type
' conversion, constraints, change events and row state to the DataTable.
Partial Public Class Update276Dataset
    Inherits Global.System.Data.DataSet

    Partial Public Class PullDownListsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Payment_Method maps to a single text column. An empty cell makes the getter throw, so
        ''' code that may meet unset values should test the row's IsNull for this column before
        ''' reading the property.
        ''' </summary>
        Public Property Payment_Method() As String
            Get
                ' The Try guards only the conversion. Errors raised by the indexer itself, such as
                ' reading a deleted row or passing a column from another table, are not caught
                ' here and reach the caller unchanged.
                Try
                    ' The indexer returns the default version of the field: the proposed value
                    ' while an edit begun with BeginEdit is open, and the current value otherwise.
                    ' A DBNull.Value cell fails the CType to String.
                    Return CType(Me(Me.tablePullDownLists.Payment_MethodColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Rethrowing as StrongTypingException keeps the cast error as InnerException.
                    ' Callers can then catch one exception type for every column and still inspect
                    ' the underlying failure.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writing through the indexer lets the DataTable check the value against the
                ' column and raise ColumnChanging and ColumnChanged. It also turns an Unchanged
                ' row into Modified, so a later save sees the change.
                Me(Me.tablePullDownLists.Payment_MethodColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Current_Status returns the column text exactly as stored, with no trimming or case
        ''' folding. Any comparison a caller makes against it depends on the stored spelling.
        ''' </summary>
        Public Property Current_Status() As String
            Get
                Try
                    ' This uses the same conversion path as Payment_Method; only the column object
                    ' taken from tablePullDownLists differs. Renaming or removing that column
                    ' accessor breaks this property at compile time, not at run time.
                    Return CType(Me(Me.tablePullDownLists.Current_StatusColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' A new status takes effect on the row at once unless an edit is open. In that
                ' case it stays proposed until EndEdit commits it, or CancelEdit drops it.
                Me(Me.tablePullDownLists.Current_StatusColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The property is typed String, and the getter does no parsing or range check. Whatever
        ''' text the cell holds is returned, so callers that need a number must convert it
        ''' themselves.
        ''' </summary>
        Public Property _Numbers_0_20() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._Numbers_0_20Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' The setter accepts any String, so nothing here limits the stored text. A limit
                ' can come only from the column's own settings, such as a MaxLength, which makes
                ' the assignment throw when exceeded.
                Me(Me.tablePullDownLists._Numbers_0_20Column) = value
            End Set
        End Property

        Public Property Employee_Hidden_Category() As String
            Get
                Try
                    ' Each getter reads the cell afresh on every call, and nothing is cached on
                    ' the row object. A value changed through the indexer or another property is
                    ' seen by the next read at once.
                    Return CType(Me(Me.tablePullDownLists.Employee_Hidden_CategoryColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Passing Nothing does not raise an error in this code; what the cell ends up
                ' holding is decided by the DataTable's handling of the assignment.
                Me(Me.tablePullDownLists.Employee_Hidden_CategoryColumn) = value
            End Set
        End Property

        Public Property County() As String
            Get
                Try
                    ' The message text is the same for every column. When several properties are
                    ' read in one block, the stack trace, not the message, tells which property
                    ' failed.
                    Return CType(Me(Me.tablePullDownLists.CountyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' If the column is marked ReadOnly, this assignment throws ReadOnlyException once
                ' the row is in its table. The property itself adds no check of its own.
                Me(Me.tablePullDownLists.CountyColumn) = value
            End Set
        End Property

        Public Property Communications_Type() As String
            Get
                Try
                    ' Because the getter throws instead of returning Nothing, a loop that reads
                    ' Communications_Type over many rows stops at the first row whose cell is
                    ' empty, unless the loop handles StrongTypingException.
                    Return CType(Me(Me.tablePullDownLists.Communications_TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' On a row not yet added to the table (Detached), the assignment stores the value
                ' without changing RowState. The row stays Detached until it is added.
                Me(Me.tablePullDownLists.Communications_TypeColumn) = value
            End Set
        End Property

        Public Property Billing_Types() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Billing_TypesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Billing_Types and Billing_Status are separate columns. Writing one leaves the
                ' other untouched, since each setter writes exactly one field.
                Me(Me.tablePullDownLists.Billing_TypesColumn) = value
            End Set
        End Property

        Public Property Billing_Status() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Billing_StatusColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' After this assignment, calling RejectChanges on the row restores the earlier
                ' Billing_Status value. The indexer records the change as a new row version and
                ' keeps the original.
                Me(Me.tablePullDownLists.Billing_StatusColumn) = value
            End Set
        End Property

        Public Property Area() As String
            Get
                Try
                    ' Area and AreaCode are distinct columns with their own accessors on
                    ' tablePullDownLists. Reading one never consults the other.
                    Return CType(Me(Me.tablePullDownLists.AreaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.AreaColumn) = value
            End Set
        End Property

        Public Property AreaCode() As String
            Get
                Try
                    ' AreaCode is returned as String, so when the column stores text, a code such
                    ' as 0712 keeps its leading zero through a read and write round trip.
                    Return CType(Me(Me.tablePullDownLists.AreaCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.AreaCodeColumn) = value
            End Set
        End Property

        Public Property Lot_Size() As String
            Get
                Try
                    ' Lot_Size is handed back as raw text. Any unit or numeric meaning must be
                    ' parsed by the caller, and an unparseable value is not detected here.
                    Return CType(Me(Me.tablePullDownLists.Lot_SizeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Lot_SizeColumn) = value
            End Set
        End Property

        Public Property Jurisdiction() As String
            Get
                Try
                    ' A Jurisdiction cell holding an empty string is not DBNull. It converts
                    ' cleanly and returns "", so only a truly null cell raises
                    ' StrongTypingException.
                    Return CType(Me(Me.tablePullDownLists.JurisdictionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.JurisdictionColumn) = value
            End Set
        End Property

        Public Property Contact_Title() As String
            Get
                Try
                    ' Like every String getter here, a DBNull cell throws rather than yielding
                    ' Nothing or "", so a missing Contact_Title must be detected with IsNull
                    ' before reading.
                    Return CType(Me(Me.tablePullDownLists.Contact_TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Contact_TitleColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' This is the first Boolean property. A DBNull cell throws instead of reading as False, so
        ''' code that wants a default must check the row's IsNull for this column first.
        ''' </summary>
        Public Property _Is_this_a_Type_of_Survey_() As Boolean
            Get
                Try
                    ' DBNull.Value cannot be converted to Boolean, so an unset flag always reaches
                    ' the Catch below, never a silent False.
                    Return CType(Me(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' The Boolean is boxed when stored. The column receives the Object and converts it
                ' to its own DataType, raising ArgumentException if it cannot.
                Me(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column) = value
            End Set
        End Property

        Public Property _Is_this_a_Document_() As Boolean
            Get
                Try
                    ' _Is_this_a_Document_ follows the same Boolean path as
                    ' _Is_this_a_Type_of_Survey_, on its own column. The two flags are read and
                    ' written independently.
                    Return CType(Me(Me.tablePullDownLists._Is_this_a_Document_Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePullDownLists._Is_this_a_Document_Column) = value
            End Set
        End Property

        ''' <summary>
        ''' _ROS_, _OFFICE_ and _FIELD_ are three separate Boolean columns. Each setter writes one
        ''' field, so nothing in this class keeps them mutually exclusive or in step.
        ''' </summary>
        Public Property _ROS_() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._ROS_Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePullDownLists._ROS_Column) = value
            End Set
        End Property

        Public Property _OFFICE_() As Boolean
            Get
                Try
                    ' Reading _OFFICE_ on a row whose earlier edit was cancelled returns the value
                    ' from before that edit, because the indexer reads the current version once no
                    ' edit is open.
                    Return CType(Me(Me.tablePullDownLists._OFFICE_Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePullDownLists._OFFICE_Column) = value
            End Set
        End Property

        Public Property _FIELD_() As Boolean
            Get
                Try
                    ' The Try covers only the cast, so a row removed with Delete throws its own
                    ' deleted-row exception here, not StrongTypingException.
                    Return CType(Me(Me.tablePullDownLists._FIELD_Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tablePullDownLists._FIELD_Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Inside this row class, an unqualified TimeOfDay now means this String property, not the
        ''' Visual Basic DateAndTime.TimeOfDay clock value. Code here that wants the clock must
        ''' qualify the name.
        ''' </summary>
        Public Property TimeOfDay() As String
            Get
                Try
                    ' The time is returned as the stored text, with no DateTime parsing. A value
                    ' such as "8:30 AM" reaches the caller exactly as written.
                    Return CType(Me(Me.tablePullDownLists.TimeOfDayColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.TimeOfDayColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps base-10 amounts exact. When the column stores Decimal, a cost such as
        ''' 1250.75 reads back unchanged, without binary rounding.
        ''' </summary>
        Public Property Base_Survey_Cost() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Base_Survey_CostColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                ' The Decimal is boxed and passed to the column. If the column's DataType differs,
                ' the DataTable converts it or throws ArgumentException when the value does not
                ' fit.
                Me(Me.tablePullDownLists.Base_Survey_CostColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' An Integer getter cannot return Nothing. An empty cell surfaces only as
        ''' StrongTypingException, never as 0, so callers that want 0 for missing data must check
        ''' IsNull themselves.
        ''' </summary>
        Public Property WetlandsValue() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.WetlandsValueColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.WetlandsValueColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' TreesValue, SlopeValue, ImprovementsValue, BrushValue and AccessValue repeat the Integer
        ''' pattern of WetlandsValue, each bound to its own column on tablePullDownLists.
        ''' </summary>
        Public Property TreesValue() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.TreesValueColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.TreesValueColumn) = value
            End Set
        End Property

        Public Property SlopeValue() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.SlopeValueColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' The setter boxes the Integer. If the column's DataType were narrower than Int32,
                ' the DataTable conversion would reject an out-of-range value such as 70000 with
                ' ArgumentException.
                Me(Me.tablePullDownLists.SlopeValueColumn) = value
            End Set
        End Property

        Public Property ImprovementsValue() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.ImprovementsValueColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.ImprovementsValueColumn) = value
            End Set
        End Property

        Public Property BrushValue() As Integer
            Get
                Try
                    ' The value comes back as stored, with no clamping or scaling in the property.
                    ' Any range such as a score limit must be enforced by the caller or by column
                    ' constraints.
                    Return CType(Me(Me.tablePullDownLists.BrushValueColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.BrushValueColumn) = value
            End Set
        End Property

        Public Property AccessValue() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.AccessValueColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.AccessValueColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Single holds about seven significant digits. A distance such as 12.3456789 reads back as
        ''' roughly 12.34568, so exact comparisons against computed Double values can fail.
        ''' </summary>
        Public Property CityDistance() As Single
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.CityDistanceColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                ' Assigning a Double to this property where implicit narrowing is allowed rounds
                ' it to Single before the indexer runs. Precision lost there cannot be recovered
                ' from the row.
                Me(Me.tablePullDownLists.CityDistanceColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' BaseFieldHours and BaseOfficeHours hold whole hours only. Where implicit narrowing is
        ''' allowed, a caller passing 7.5 has it rounded to the even integer 8 before the setter
        ''' runs, and 6.5 becomes 6.
        ''' </summary>
        Public Property BaseFieldHours() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.BaseFieldHoursColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.BaseFieldHoursColumn) = value
            End Set
        End Property

        Public Property BaseOfficeHours() As Integer
            Get
                Try
                    ' This uses the same Integer read as BaseFieldHours on a separate column.
                    ' Adding the two hour values is left to callers, since this class does no
                    ' arithmetic.
                    Return CType(Me(Me.tablePullDownLists.BaseOfficeHoursColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.BaseOfficeHoursColumn) = value
            End Set
        End Property

        Public Property Expense_Type() As String
            Get
                Try
                    ' Expense_Type is returned as plain text. The property does not check it
                    ' against any list of allowed values.
                    Return CType(Me(Me.tablePullDownLists.Expense_TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Expense_TypeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' EmployeeBillingRate is a Decimal like Base_Survey_Cost. A rate such as 85.50 is kept
        ''' exactly when the column stores Decimal, so products like 85.50 × 3 = 256.50 need no
        ''' rounding correction.
        ''' </summary>
        Public Property EmployeeBillingRate() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.EmployeeBillingRateColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePullDownLists.EmployeeBillingRateColumn) = value
            End Set
        End Property

        Public Property EmployeeBillingDescription() As String
            Get
                Try
                    ' The description text is independent of EmployeeBillingRate. Changing one
                    ' property does not update the other, since each setter writes only its own
                    ' column.
                    Return CType(Me(Me.tablePullDownLists.EmployeeBillingDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.EmployeeBillingDescriptionColumn) = value
            End Set
        End Property

        Public Property TypeOfDocument() As String
            Get
                Try
                    ' TypeOfDocument is a String column read the same way as the other text
                    ' properties. An empty cell throws rather than returning a default document
                    ' type.
                    Return CType(Me(Me.tablePullDownLists.TypeOfDocumentColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.TypeOfDocumentColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The numbered String properties _1 through _16 share this exact read and write path. Each
        ''' is bound to its own column object on tablePullDownLists.
        ''' </summary>
        Public Property _1() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._1Column) = value
            End Set
        End Property

        Public Property _2() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._2Column) = value
            End Set
        End Property

        Public Property _3() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._3Column) = value
            End Set
        End Property

        Public Property _4() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._4Column) = value
            End Set
        End Property

        Public Property _5() As String
            Get
                Try
                    ' Each numbered getter reads only its own column, so reading _5 never touches
                    ' _4 or _6, and a DBNull in one does not affect the others.
                    Return CType(Me(Me.tablePullDownLists._5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._5Column) = value
            End Set
        End Property

        Public Property _6() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._6Column) = value
            End Set
        End Property

        Public Property _7() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._7Column) = value
            End Set
        End Property

        Public Property _8() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._8Column) = value
            End Set
        End Property

        Public Property _9() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._9Column), String)
                Catch e As Global.System.InvalidCastException
                    ' The Catch converts only InvalidCastException. Any other exception type
                    ' raised while converting passes through without the StrongTypingException
                    ' wrapper.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._9Column) = value
            End Set
        End Property

        Public Property _10() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._10Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._10Column) = value
            End Set
        End Property

        Public Property _11() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._11Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._11Column) = value
            End Set
        End Property

        Public Property _12() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._12Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._12Column) = value
            End Set
        End Property

        Public Property _13() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._13Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Like the other numbered setters, this one writes one column and leaves RowState
                ' handling to the DataTable. Setting _13 on an Unchanged attached row marks it
                ' Modified.
                Me(Me.tablePullDownLists._13Column) = value
            End Set
        End Property

        Public Property _14() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._14Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._14Column) = value
            End Set
        End Property

        Public Property _15() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._15Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._15Column) = value
            End Set
        End Property

        Public Property _16() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._16Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists._16Column) = value
            End Set
        End Property

        ''' <summary>
        ''' _21 and _22 switch the numbered series from String to Integer. Their getters throw
        ''' StrongTypingException for an empty cell instead of returning 0.
        ''' </summary>
        Public Property _21() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._21Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists._21Column) = value
            End Set
        End Property

        Public Property _22() As Integer
            Get
                Try
                    ' CType here turns the stored Object into Integer. A DBNull cell lands in the
                    ' Catch, exactly as it does for the named Integer properties above.
                    Return CType(Me(Me.tablePullDownLists._22Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists._22Column) = value
            End Set
        End Property

        ''' <summary>
        ''' _41 is a Boolean column. As with the other flags, an unset cell throws on read rather
        ''' than reporting False.
        ''' </summary>
        Public Property _41() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._41Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' The Boolean is boxed and stored through the indexer, so the DataTable's column
                ' checks and change events run for this flag as for every other property in the
                ' row.
                Me(Me.tablePullDownLists._41Column) = value
            End Set
        End Property

    End Class

End Class
