' Gives typed access to the fields of one row of the PullDownLists table, held by a DataSet
' subclass. Each property getter reads its field through the DataRow indexer, using a column
' object taken from tablePullDownLists. It converts the Object result to the declared type and
' rethrows the InvalidCastException that a DBNull field causes as a StrongTypingException; each
' setter writes back through the same indexer. The IsXNull and SetXNull pairs test for DBNull or
' store it, with no type conversion. All members reach their columns through tablePullDownLists,
' so that reference must be set before any of them is used, and code that may meet empty fields
' should run a null test before a typed read.
Partial Public Class Update276Dataset
    Inherits DataSet

    Partial Public Class PullDownListsRow
        Inherits DataRow

        ''' <summary>
        ''' Boolean view of the _42 column. An empty field never reads as False: the getter throws.
        ''' Code that wants False for an empty field must check the inherited IsNull(column) first
        ''' and pick the value itself.
        ''' </summary>
        Public Property _42() As Boolean
            Get
                ' Only the read and the cast sit inside the Try, so the Catch can only see a
                ' failure from this one field.
                Try
                    ' The indexer hands back an Object. CType converts it through the Visual Basic
                    ' runtime, and for a DBNull field that conversion raises InvalidCastException
                    ' instead of returning a default.
                    Return CType(Me(Me.tablePullDownLists._42Column), Boolean)
                Catch e As InvalidCastException
                    ' The new exception keeps the cast failure as its inner exception, so the
                    ' original conversion message stays available to whoever logs the error.
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Writing through the indexer lets the table check the value against the column
                ' and raise its column-change events. A row in the Unchanged state becomes
                ' Modified.
                Me(Me.tablePullDownLists._42Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal view of _51. A DBNull field does not read as 0D; the read ends in a
        ''' StrongTypingException. A sum built over several rows must therefore test each field
        ''' before adding it.
        ''' </summary>
        Public Property _51() As Decimal
            Get
                Try
                    ' Same conversion path as _42: a stored Decimal such as 12.5 comes back as
                    ' 12.5, while DBNull fails the cast and is rewrapped below.
                    Return CType(Me(Me.tablePullDownLists._51Column), Decimal)
                Catch e As InvalidCastException
                    ' Exceptions of any other type pass through uncaught and unwrapped. One
                    ' example is the ArgumentException the indexer raises for a column that does
                    ' not belong to this row's table.
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                ' The parameter is a non-nullable Decimal, so this setter can never empty the
                ' field. Emptying it takes an assignment of DBNull through the row indexer.
                Me(Me.tablePullDownLists._51Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes _52 the same way as _51, but against its own column object, so writing
        ''' one never changes the other.
        ''' </summary>
        Public Property _52() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._52Column), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePullDownLists._52Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Third Decimal accessor, with the same throw-on-DBNull read and direct write as _51 and
        ''' _52.
        ''' </summary>
        Public Property _53() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists._53Column), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePullDownLists._53Column) = value
            End Set
        End Property

        ''' <summary>
        ''' String view of Tabs. String can hold Nothing, yet the getter never returns Nothing or ""
        ''' for an empty field: CType of DBNull to String fails, so it throws like the numeric
        ''' accessors.
        ''' </summary>
        Public Property Tabs() As String
            Get
                Try
                    ' Example: a field holding "A" returns "A"; a field holding DBNull fails the
                    ' cast here and reaches the caller as a StrongTypingException.
                    Return CType(Me(Me.tablePullDownLists.TabsColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.TabsColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The Integer fields TabsA and TabsB are independent of the Tabs string above; changing
        ''' one of the three leaves the other two untouched.
        ''' </summary>
        Public Property TabsA() As Integer
            Get
                Try
                    ' A stored Integer such as 3 comes back as 3. There is no fallback, so DBNull
                    ' raises an exception instead of yielding 0.
                    Return CType(Me(Me.tablePullDownLists.TabsAColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' The Integer is boxed into an Object for the indexer. No range check beyond the
                ' Integer type itself is made here.
                Me(Me.tablePullDownLists.TabsAColumn) = value
            End Set
        End Property

        Public Property TabsB() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.TabsBColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePullDownLists.TabsBColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Billing_Cycle is kept as free text. Nothing here limits it to a fixed set of values, so
        ''' any string the column accepts is stored.
        ''' </summary>
        Public Property Billing_Cycle() As String
            Get
                ' Reading a row whose state is Deleted through the indexer raises
                ' DeletedRowInaccessibleException. This Try does not catch it, so it reaches the
                ' caller as it is.
                Try
                    Return CType(Me(Me.tablePullDownLists.Billing_CycleColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Billing_CycleColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Site_Grid follows the same pattern; only its column object differs.
        ''' </summary>
        Public Property Site_Grid() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Site_GridColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Site_GridColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Custom_1 through Custom_8 are eight separate String fields. Each is tied to its own
        ''' column, and each throws on DBNull in the same way.
        ''' </summary>
        Public Property Custom_1() As String
            Get
                Try
                    ' An empty string "" is a real value and reads back as "", unlike DBNull,
                    ' which throws.
                    Return CType(Me(Me.tablePullDownLists.Custom_1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Storing "" keeps the field non-null, so a later DataRow.IsNull check on this
                ' column returns False even though the text is empty.
                Me(Me.tablePullDownLists.Custom_1Column) = value
            End Set
        End Property

        Public Property Custom_2() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_2Column) = value
            End Set
        End Property

        Public Property Custom_3() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_3Column) = value
            End Set
        End Property

        Public Property Custom_4() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_4Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_4Column) = value
            End Set
        End Property

        Public Property Custom_5() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_5Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_5Column) = value
            End Set
        End Property

        Public Property Custom_6() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_6Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_6Column) = value
            End Set
        End Property

        Public Property Custom_7() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_7Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_7Column) = value
            End Set
        End Property

        Public Property Custom_8() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Custom_8Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Custom_8Column) = value
            End Set
        End Property

        ''' <summary>
        ''' GridZone is read and written as a String with no parsing; any conversion to a number is
        ''' left to the caller.
        ''' </summary>
        Public Property GridZone() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.GridZoneColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.GridZoneColumn) = value
            End Set
        End Property

        Public Property Report_Category() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Report_CategoryColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Report_CategoryColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Paper_Size, Height, Width and Orientation are stored as independent strings, so nothing
        ''' here keeps them consistent with one another.
        ''' </summary>
        Public Property Paper_Size() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.Paper_SizeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.Paper_SizeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Height is a String, not a number. "11" and "11.0" are different stored values, and no
        ''' unit is checked.
        ''' </summary>
        Public Property Height() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.HeightColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.HeightColumn) = value
            End Set
        End Property

        Public Property Width() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.WidthColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.WidthColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Orientation is not checked against any list of allowed values here; any string the
        ''' column accepts is kept.
        ''' </summary>
        Public Property Orientation() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.OrientationColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.OrientationColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' People_in_Crew is held as a String. A caller that needs a count must parse it and handle
        ''' text that is not a number.
        ''' </summary>
        Public Property People_in_Crew() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.People_in_CrewColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.People_in_CrewColumn) = value
            End Set
        End Property

        Public Property AutoInsertCode() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.AutoInsertCodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.AutoInsertCodeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Second Boolean accessor. Like _42, an empty field throws instead of reading as False.
        ''' </summary>
        Public Property ItemizeForExport() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.ItemizeForExportColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Assigning False stores a real value, which differs from an empty field:
                ' afterwards the getter returns False rather than throwing.
                Me(Me.tablePullDownLists.ItemizeForExportColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' HoizontalDatum and VerticalDatum are separate columns, so setting one does not touch the
        ''' other.
        ''' </summary>
        Public Property HoizontalDatum() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.HoizontalDatumColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.HoizontalDatumColumn) = value
            End Set
        End Property

        Public Property VerticalDatum() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.VerticalDatumColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.VerticalDatumColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' HorizontalMethod and VerticalMethod follow the same String pattern and are likewise
        ''' independent of the datum fields.
        ''' </summary>
        Public Property HorizontalMethod() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.HorizontalMethodColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.HorizontalMethodColumn) = value
            End Set
        End Property

        Public Property VerticalMethod() As String
            Get
                Try
                    Return CType(Me(Me.tablePullDownLists.VerticalMethodColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePullDownLists.VerticalMethodColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DataRow.IsNull looks at this column's field and returns True for DBNull without
        ''' converting anything, so it never raises the cast error the typed getters raise.
        ''' </summary>
        Public Function IsWork_CodeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Work_CodeColumn)
        End Function

        Public Sub SetWork_CodeNull()
            ' Convert.DBNull is DBNull.Value. Storing it empties the field, so IsWork_CodeNull
            ' then returns True. The write fails with NoNullAllowedException if the column does
            ' not allow nulls.
            Me(Me.tablePullDownLists.Work_CodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Each test-and-clear pair below works on one column only: clearing Work_Code_Description
        ''' leaves Work_Code as it was.
        ''' </summary>
        Public Function IsWork_Code_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Work_Code_DescriptionColumn)
        End Function

        Public Sub SetWork_Code_DescriptionNull()
            Me(Me.tablePullDownLists.Work_Code_DescriptionColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Example: after SetDocument_LocationNull this returns True; once any non-null value is
        ''' written to the column, it returns False again.
        ''' </summary>
        Public Function IsDocument_LocationNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Document_LocationColumn)
        End Function

        Public Sub SetDocument_LocationNull()
            Me(Me.tablePullDownLists.Document_LocationColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The null state read here is independent of the _Is_this_a_Type_of_Survey_ column further
        ''' down.
        ''' </summary>
        Public Function IsType_of_SurveyNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Type_of_SurveyColumn)
        End Function

        Public Sub SetType_of_SurveyNull()
            Me(Me.tablePullDownLists.Type_of_SurveyColumn) = System.Convert.DBNull
        End Sub

        Public Function IsJob_InstructionsNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Job_InstructionsColumn)
        End Function

        Public Sub SetJob_InstructionsNull()
            Me(Me.tablePullDownLists.Job_InstructionsColumn) = System.Convert.DBNull
        End Sub

        Public Function IsType_of_WorkNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Type_of_WorkColumn)
        End Function

        Public Sub SetType_of_WorkNull()
            Me(Me.tablePullDownLists.Type_of_WorkColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clearing Credit_Card_Type goes through the same indexer write, so it raises the same
        ''' column-change events as a normal assignment.
        ''' </summary>
        Public Function IsCredit_Card_TypeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Credit_Card_TypeColumn)
        End Function

        Public Sub SetCredit_Card_TypeNull()
            Me(Me.tablePullDownLists.Credit_Card_TypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Township, Section, Range and Quarters each have their own test and clear methods;
        ''' clearing one never clears the others.
        ''' </summary>
        Public Function IsTownshipNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TownshipColumn)
        End Function

        Public Sub SetTownshipNull()
            Me(Me.tablePullDownLists.TownshipColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The underscore-wrapped members such as _Wetlands_ map one to one onto column objects of
        ''' the same names on tablePullDownLists.
        ''' </summary>
        Public Function Is_Wetlands_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Wetlands_Column)
        End Function

        ''' <summary>
        ''' Emptying _Wetlands_ does not touch WetlandsValue below, because the two are separate
        ''' columns with separate null states.
        ''' </summary>
        Public Sub Set_Wetlands_Null()
            Me(Me.tablePullDownLists._Wetlands_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_Trees_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Trees_Column)
        End Function

        Public Sub Set_Trees_Null()
            Me(Me.tablePullDownLists._Trees_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_Slope_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Slope_Column)
        End Function

        Public Sub Set_Slope_Null()
            Me(Me.tablePullDownLists._Slope_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_Improvements_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Improvements_Column)
        End Function

        Public Sub Set_Improvements_Null()
            Me(Me.tablePullDownLists._Improvements_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_Brush_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Brush_Column)
        End Function

        Public Sub Set_Brush_Null()
            Me(Me.tablePullDownLists._Brush_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_Access_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Access_Column)
        End Function

        Public Sub Set_Access_Null()
            Me(Me.tablePullDownLists._Access_Column) = System.Convert.DBNull
        End Sub

        Public Function IsSectionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.SectionColumn)
        End Function

        Public Sub SetSectionNull()
            Me(Me.tablePullDownLists.SectionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsRangeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.RangeColumn)
        End Function

        Public Sub SetRangeNull()
            Me(Me.tablePullDownLists.RangeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsQuartersNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.QuartersColumn)
        End Function

        Public Sub SetQuartersNull()
            Me(Me.tablePullDownLists.QuartersColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Only the null state of Priority is checked; no ordering or range of values is enforced
        ''' here.
        ''' </summary>
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.PriorityColumn)
        End Function

        Public Sub SetPriorityNull()
            Me(Me.tablePullDownLists.PriorityColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Payment_Plan and Payment_Method are separate fields, each with its own null state.
        ''' </summary>
        Public Function IsPayment_PlanNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Payment_PlanColumn)
        End Function

        Public Sub SetPayment_PlanNull()
            Me(Me.tablePullDownLists.Payment_PlanColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPayment_MethodNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Payment_MethodColumn)
        End Function

        Public Sub SetPayment_MethodNull()
            Me(Me.tablePullDownLists.Payment_MethodColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCurrent_StatusNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Current_StatusColumn)
        End Function

        ''' <summary>
        ''' Clearing stores DBNull, not an empty string, so a reader that tests for "" will not see
        ''' Current_Status as cleared.
        ''' </summary>
        Public Sub SetCurrent_StatusNull()
            Me(Me.tablePullDownLists.Current_StatusColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' _Numbers_0_20 is only tested for DBNull here; nothing checks that a stored value lies in
        ''' any range.
        ''' </summary>
        Public Function Is_Numbers_0_20Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Numbers_0_20Column)
        End Function

        Public Sub Set_Numbers_0_20Null()
            Me(Me.tablePullDownLists._Numbers_0_20Column) = System.Convert.DBNull
        End Sub

        Public Function IsEmployee_Hidden_CategoryNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Employee_Hidden_CategoryColumn)
        End Function

        Public Sub SetEmployee_Hidden_CategoryNull()
            Me(Me.tablePullDownLists.Employee_Hidden_CategoryColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.CountyColumn)
        End Function

        Public Sub SetCountyNull()
            Me(Me.tablePullDownLists.CountyColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCommunications_TypeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Communications_TypeColumn)
        End Function

        Public Sub SetCommunications_TypeNull()
            Me(Me.tablePullDownLists.Communications_TypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Billing_Types and Billing_Status are columns distinct from the Billing_Cycle string
        ''' property above.
        ''' </summary>
        Public Function IsBilling_TypesNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Billing_TypesColumn)
        End Function

        Public Sub SetBilling_TypesNull()
            Me(Me.tablePullDownLists.Billing_TypesColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBilling_StatusNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Billing_StatusColumn)
        End Function

        Public Sub SetBilling_StatusNull()
            Me(Me.tablePullDownLists.Billing_StatusColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Area and AreaCode are separate columns, so emptying Area leaves AreaCode set.
        ''' </summary>
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AreaColumn)
        End Function

        Public Sub SetAreaNull()
            Me(Me.tablePullDownLists.AreaColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAreaCodeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AreaCodeColumn)
        End Function

        Public Sub SetAreaCodeNull()
            Me(Me.tablePullDownLists.AreaCodeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The null test reads no value, so it works whatever type the Lot_Size column holds.
        ''' </summary>
        Public Function IsLot_SizeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Lot_SizeColumn)
        End Function

        Public Sub SetLot_SizeNull()
            Me(Me.tablePullDownLists.Lot_SizeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsJurisdictionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.JurisdictionColumn)
        End Function

        Public Sub SetJurisdictionNull()
            Me(Me.tablePullDownLists.JurisdictionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsContact_TitleNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Contact_TitleColumn)
        End Function

        Public Sub SetContact_TitleNull()
            Me(Me.tablePullDownLists.Contact_TitleColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' These two flags, and _ROS_, _OFFICE_ and _FIELD_ below, follow the same test-and-clear
        ''' pattern, one column each.
        ''' </summary>
        Public Function Is_Is_this_a_Type_of_Survey_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column)
        End Function

        Public Sub Set_Is_this_a_Type_of_Survey_Null()
            Me(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_Is_this_a_Document_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Is_this_a_Document_Column)
        End Function

        Public Sub Set_Is_this_a_Document_Null()
            Me(Me.tablePullDownLists._Is_this_a_Document_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_ROS_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._ROS_Column)
        End Function

        Public Sub Set_ROS_Null()
            Me(Me.tablePullDownLists._ROS_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_OFFICE_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._OFFICE_Column)
        End Function

        Public Sub Set_OFFICE_Null()
            Me(Me.tablePullDownLists._OFFICE_Column) = System.Convert.DBNull
        End Sub

        Public Function Is_FIELD_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._FIELD_Column)
        End Function

        Public Sub Set_FIELD_Null()
            Me(Me.tablePullDownLists._FIELD_Column) = System.Convert.DBNull
        End Sub

        Public Function IsTimeOfDayNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TimeOfDayColumn)
        End Function

        Public Sub SetTimeOfDayNull()
            Me(Me.tablePullDownLists.TimeOfDayColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Any stored value, zero included, makes this return False. This test is how an unset
        ''' Base_Survey_Cost is told apart from a cost of zero.
        ''' </summary>
        Public Function IsBase_Survey_CostNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Base_Survey_CostColumn)
        End Function

        Public Sub SetBase_Survey_CostNull()
            Me(Me.tablePullDownLists.Base_Survey_CostColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' WetlandsValue, TreesValue and SlopeValue are separate from _Wetlands_, _Trees_ and
        ''' _Slope_ above; each has its own column and null state.
        ''' </summary>
        Public Function IsWetlandsValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.WetlandsValueColumn)
        End Function

        Public Sub SetWetlandsValueNull()
            Me(Me.tablePullDownLists.WetlandsValueColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTreesValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TreesValueColumn)
        End Function

        ''' <summary>
        ''' Clearing TreesValue empties only that field; the row's other fields, _Trees_ among them,
        ''' are unchanged.
        ''' </summary>
        Public Sub SetTreesValueNull()
            Me(Me.tablePullDownLists.TreesValueColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Reads only the null state of SlopeValue and changes nothing in the row, so repeated
        ''' calls give the same result.
        ''' </summary>
        Public Function IsSlopeValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.SlopeValueColumn)
        End Function

    End Class

End Class
