''' <summary>
''' The DataSet part of Update276Dataset and the table members its designer pieces lack: the
''' column fields and properties, events, constructors, Count and Item.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Partial Public Class Update276Dataset

    ''' <summary>
    ''' The dataset creates and owns both tables in its constructor. The tblReports and
    ''' PullDownLists properties hand back these fields rather than looking tables up by name in
    ''' Tables.
    ''' </summary>
    Private tabletblReports As tblReportsDataTable
    Private tablePullDownLists As PullDownListsDataTable

    Public Sub New()
        ' DataSetName becomes the root element name when the dataset is written to or read from
        ' XML.
        Me.DataSetName = "Update276Dataset"
        ' A fixed en-US culture makes string comparison, sorting and filter parsing behave the
        ' same on every machine. Tables added afterwards follow this locale unless they set their
        ' own.
        Me.Locale = New Globalization.CultureInfo("en-US")
        ' The table is fully built, including its BeginInit, InitClass and EndInit sequence,
        ' before it joins Tables, so the collection never holds a half-initialised table.
        Me.tabletblReports = New tblReportsDataTable
        ' Tables.Add throws DuplicateNameException when a table name is already used. The two
        ' tables here are named tblReports and PullDownLists, so they do not clash.
        Me.Tables.Add(Me.tabletblReports)
        Me.tablePullDownLists = New PullDownListsDataTable
        Me.Tables.Add(Me.tablePullDownLists)
    End Sub

    Public ReadOnly Property tblReports() As tblReportsDataTable
        Get
            ' This property and Tables("tblReports") return the same instance only while the
            ' Tables collection is left unchanged, because the field is never reassigned after the
            ' constructor.
            Return Me.tabletblReports
        End Get
    End Property

    Public ReadOnly Property PullDownLists() As PullDownListsDataTable
        Get
            Return Me.tablePullDownLists
        End Get
    End Property

    Partial Public Class tblReportsDataTable

        ''' <summary>
        ''' Handlers receive a tblReportsRowChangeEvent, which pairs the typed row with its
        ''' DataRowAction. Changing and Deleting fire before a change, while Changed and Deleted
        ''' fire after it.
        ''' </summary>
        Public Event tblReportsRowChanging As tblReportsRowChangeEventHandler
        Public Event tblReportsRowChanged As tblReportsRowChangeEventHandler
        Public Event tblReportsRowDeleting As tblReportsRowChangeEventHandler
        Public Event tblReportsRowDeleted As tblReportsRowChangeEventHandler

        Public Sub New()
            ' TableName is set before BeginInit, so the table carries its name throughout
            ' initialisation and when it is added to the dataset.
            Me.TableName = "tblReports"
            ' Between BeginInit and EndInit, DataTable defers applying settings such as
            ' constraints and expression columns. That lets InitClass configure the table in any
            ' order, and the settings take effect together at EndInit.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                ' Rows marked Deleted but not yet accepted are still in Rows, so they are included
                ' in this count.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As tblReportsRow
            Get
                ' An index outside 0 to Count - 1 throws from Rows. The cast throws
                ' InvalidCastException if a row in Rows is not a tblReportsRow.
                Return CType(Me.Rows(index), tblReportsRow)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Rows are yielded in Rows order, including deleted ones. Adding or removing rows
            ' while the enumeration runs throws InvalidOperationException.
            Return Me.Rows.GetEnumerator()
        End Function

        Public Overloads Sub AddtblReportsRow(ByVal row As tblReportsRow)
            ' Rows.Add throws ArgumentException when the row belongs to another table or is
            ' already in this one. The row should therefore come from this table's NewRow and be
            ' added only once.
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Each field keeps the DataColumn object itself, so the accessor properties below never
        ''' search Columns by name. A field stays Nothing until it is assigned, and its property
        ''' returns Nothing until then.
        ''' </summary>
        Private columnID As DataColumn
        Private columnReport_Types As DataColumn
        Private column_Project_Manager_ As DataColumn
        Private column_Party_Chief_ As DataColumn
        Private column_Employee_ As DataColumn
        Private column_Project_Name_ As DataColumn
        Private column_By_Date_ As DataColumn
        Private column_Sort_By_Status_ As DataColumn
        Private column_Sort_By_Office_Required_ As DataColumn
        Private column_Sort_By_Field_Work_Required_ As DataColumn
        Private columnReport_Name As DataColumn
        Private columnSurvey_Type As DataColumn
        Private column_Password_ As DataColumn
        Private columnView As DataColumn
        Private columnPassType As DataColumn
        ''' <summary>
        ''' The sixty fields column_1 through column_60 are numbered in sequence, and each is paired
        ''' with an accessor of the same number, _1Column through _60Column.
        ''' </summary>
        Private column_1 As DataColumn
        Private column_2 As DataColumn
        Private column_3 As DataColumn
        Private column_4 As DataColumn
        Private column_5 As DataColumn
        Private column_6 As DataColumn
        Private column_7 As DataColumn
        Private column_8 As DataColumn
        Private column_9 As DataColumn
        Private column_10 As DataColumn
        Private column_11 As DataColumn
        Private column_12 As DataColumn
        Private column_13 As DataColumn
        Private column_14 As DataColumn
        Private column_15 As DataColumn
        Private column_16 As DataColumn
        Private column_17 As DataColumn
        Private column_18 As DataColumn
        Private column_19 As DataColumn
        Private column_20 As DataColumn
        Private column_21 As DataColumn
        Private column_22 As DataColumn
        Private column_23 As DataColumn
        Private column_24 As DataColumn
        Private column_25 As DataColumn
        Private column_26 As DataColumn
        Private column_27 As DataColumn
        Private column_28 As DataColumn
        Private column_29 As DataColumn
        Private column_30 As DataColumn
        Private column_31 As DataColumn
        Private column_32 As DataColumn
        Private column_33 As DataColumn
        Private column_34 As DataColumn
        Private column_35 As DataColumn
        Private column_36 As DataColumn
        Private column_37 As DataColumn
        Private column_38 As DataColumn
        Private column_39 As DataColumn
        Private column_40 As DataColumn
        Private column_41 As DataColumn
        Private column_42 As DataColumn
        Private column_43 As DataColumn
        Private column_44 As DataColumn
        Private column_45 As DataColumn
        Private column_46 As DataColumn
        Private column_47 As DataColumn
        Private column_48 As DataColumn
        Private column_49 As DataColumn
        Private column_50 As DataColumn
        Private column_51 As DataColumn
        Private column_52 As DataColumn
        Private column_53 As DataColumn
        Private column_54 As DataColumn
        Private column_55 As DataColumn
        Private column_56 As DataColumn
        Private column_57 As DataColumn
        Private column_58 As DataColumn
        Private column_59 As DataColumn
        Private column_60 As DataColumn
        ''' <summary>
        ''' Field declaration order does not set the column order. The order of Columns comes from
        ''' the order in which the columns are added to the table.
        ''' </summary>
        Private columnCategory As DataColumn
        ''' <summary>
        ''' Friend scope keeps the DataColumn reachable only inside this assembly. It returns the
        ''' stored field, so a column later renamed or removed from Columns is still returned here.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Like every accessor below, this returns the field without a null check, so callers
        ''' receive whatever the field holds at that moment.
        ''' </summary>
        Friend ReadOnly Property Report_TypesColumn() As DataColumn
            Get
                Return Me.columnReport_Types
            End Get
        End Property

        Friend ReadOnly Property _Project_Manager_Column() As DataColumn
            Get
                Return Me.column_Project_Manager_
            End Get
        End Property

        Friend ReadOnly Property _Party_Chief_Column() As DataColumn
            Get
                Return Me.column_Party_Chief_
            End Get
        End Property

        Friend ReadOnly Property _Employee_Column() As DataColumn
            Get
                Return Me.column_Employee_
            End Get
        End Property

        Friend ReadOnly Property _Project_Name_Column() As DataColumn
            Get
                Return Me.column_Project_Name_
            End Get
        End Property

        Friend ReadOnly Property _By_Date_Column() As DataColumn
            Get
                Return Me.column_By_Date_
            End Get
        End Property

        Friend ReadOnly Property _Sort_By_Status_Column() As DataColumn
            Get
                Return Me.column_Sort_By_Status_
            End Get
        End Property

        Friend ReadOnly Property _Sort_By_Office_Required_Column() As DataColumn
            Get
                Return Me.column_Sort_By_Office_Required_
            End Get
        End Property

        Friend ReadOnly Property _Sort_By_Field_Work_Required_Column() As DataColumn
            Get
                Return Me.column_Sort_By_Field_Work_Required_
            End Get
        End Property

        Friend ReadOnly Property Report_NameColumn() As DataColumn
            Get
                Return Me.columnReport_Name
            End Get
        End Property

        Friend ReadOnly Property Survey_TypeColumn() As DataColumn
            Get
                Return Me.columnSurvey_Type
            End Get
        End Property

        ''' <summary>
        ''' The column object is returned, not any row's value, so reading it exposes no data by
        ''' itself. Values are read through rows with this column as the key.
        ''' </summary>
        Friend ReadOnly Property _Password_Column() As DataColumn
            Get
                Return Me.column_Password_
            End Get
        End Property

        Friend ReadOnly Property ViewColumn() As DataColumn
            Get
                Return Me.columnView
            End Get
        End Property

        Friend ReadOnly Property PassTypeColumn() As DataColumn
            Get
                Return Me.columnPassType
            End Get
        End Property

        ''' <summary>
        ''' The numbered accessors start here. Each _NColumn returns the field column_N with the
        ''' same N, so the two names must be changed together.
        ''' </summary>
        Friend ReadOnly Property _1Column() As DataColumn
            Get
                Return Me.column_1
            End Get
        End Property

        Friend ReadOnly Property _2Column() As DataColumn
            Get
                Return Me.column_2
            End Get
        End Property

        Friend ReadOnly Property _3Column() As DataColumn
            Get
                Return Me.column_3
            End Get
        End Property

        Friend ReadOnly Property _4Column() As DataColumn
            Get
                Return Me.column_4
            End Get
        End Property

        Friend ReadOnly Property _5Column() As DataColumn
            Get
                Return Me.column_5
            End Get
        End Property

        Friend ReadOnly Property _6Column() As DataColumn
            Get
                Return Me.column_6
            End Get
        End Property

        Friend ReadOnly Property _7Column() As DataColumn
            Get
                Return Me.column_7
            End Get
        End Property

        Friend ReadOnly Property _8Column() As DataColumn
            Get
                Return Me.column_8
            End Get
        End Property

        Friend ReadOnly Property _9Column() As DataColumn
            Get
                Return Me.column_9
            End Get
        End Property

        ''' <summary>
        ''' Callers that compute a column number at run time cannot use these fixed properties and
        ''' have to index Columns instead.
        ''' </summary>
        Friend ReadOnly Property _10Column() As DataColumn
            Get
                Return Me.column_10
            End Get
        End Property

        Friend ReadOnly Property _11Column() As DataColumn
            Get
                Return Me.column_11
            End Get
        End Property

        Friend ReadOnly Property _12Column() As DataColumn
            Get
                Return Me.column_12
            End Get
        End Property

        Friend ReadOnly Property _13Column() As DataColumn
            Get
                Return Me.column_13
            End Get
        End Property

        Friend ReadOnly Property _14Column() As DataColumn
            Get
                Return Me.column_14
            End Get
        End Property

        Friend ReadOnly Property _15Column() As DataColumn
            Get
                Return Me.column_15
            End Get
        End Property

        Friend ReadOnly Property _16Column() As DataColumn
            Get
                Return Me.column_16
            End Get
        End Property

        Friend ReadOnly Property _17Column() As DataColumn
            Get
                Return Me.column_17
            End Get
        End Property

        Friend ReadOnly Property _18Column() As DataColumn
            Get
                Return Me.column_18
            End Get
        End Property

        Friend ReadOnly Property _19Column() As DataColumn
            Get
                Return Me.column_19
            End Get
        End Property

        Friend ReadOnly Property _20Column() As DataColumn
            Get
                Return Me.column_20
            End Get
        End Property

        Friend ReadOnly Property _21Column() As DataColumn
            Get
                Return Me.column_21
            End Get
        End Property

        Friend ReadOnly Property _22Column() As DataColumn
            Get
                Return Me.column_22
            End Get
        End Property

        Friend ReadOnly Property _23Column() As DataColumn
            Get
                Return Me.column_23
            End Get
        End Property

        Friend ReadOnly Property _24Column() As DataColumn
            Get
                Return Me.column_24
            End Get
        End Property

        Friend ReadOnly Property _25Column() As DataColumn
            Get
                Return Me.column_25
            End Get
        End Property

        Friend ReadOnly Property _26Column() As DataColumn
            Get
                Return Me.column_26
            End Get
        End Property

        Friend ReadOnly Property _27Column() As DataColumn
            Get
                Return Me.column_27
            End Get
        End Property

        Friend ReadOnly Property _28Column() As DataColumn
            Get
                Return Me.column_28
            End Get
        End Property

        Friend ReadOnly Property _29Column() As DataColumn
            Get
                Return Me.column_29
            End Get
        End Property

        Friend ReadOnly Property _30Column() As DataColumn
            Get
                Return Me.column_30
            End Get
        End Property

        Friend ReadOnly Property _31Column() As DataColumn
            Get
                Return Me.column_31
            End Get
        End Property

        Friend ReadOnly Property _32Column() As DataColumn
            Get
                Return Me.column_32
            End Get
        End Property

        Friend ReadOnly Property _33Column() As DataColumn
            Get
                Return Me.column_33
            End Get
        End Property

        Friend ReadOnly Property _34Column() As DataColumn
            Get
                Return Me.column_34
            End Get
        End Property

        Friend ReadOnly Property _35Column() As DataColumn
            Get
                Return Me.column_35
            End Get
        End Property

        Friend ReadOnly Property _36Column() As DataColumn
            Get
                Return Me.column_36
            End Get
        End Property

        Friend ReadOnly Property _37Column() As DataColumn
            Get
                Return Me.column_37
            End Get
        End Property

        Friend ReadOnly Property _38Column() As DataColumn
            Get
                Return Me.column_38
            End Get
        End Property

        Friend ReadOnly Property _39Column() As DataColumn
            Get
                Return Me.column_39
            End Get
        End Property

        Friend ReadOnly Property _40Column() As DataColumn
            Get
                Return Me.column_40
            End Get
        End Property

        Friend ReadOnly Property _41Column() As DataColumn
            Get
                Return Me.column_41
            End Get
        End Property

        Friend ReadOnly Property _42Column() As DataColumn
            Get
                Return Me.column_42
            End Get
        End Property

        Friend ReadOnly Property _43Column() As DataColumn
            Get
                Return Me.column_43
            End Get
        End Property

        Friend ReadOnly Property _44Column() As DataColumn
            Get
                Return Me.column_44
            End Get
        End Property

        Friend ReadOnly Property _45Column() As DataColumn
            Get
                Return Me.column_45
            End Get
        End Property

        Friend ReadOnly Property _46Column() As DataColumn
            Get
                Return Me.column_46
            End Get
        End Property

        Friend ReadOnly Property _47Column() As DataColumn
            Get
                Return Me.column_47
            End Get
        End Property

        Friend ReadOnly Property _48Column() As DataColumn
            Get
                Return Me.column_48
            End Get
        End Property

        Friend ReadOnly Property _49Column() As DataColumn
            Get
                Return Me.column_49
            End Get
        End Property

        Friend ReadOnly Property _50Column() As DataColumn
            Get
                Return Me.column_50
            End Get
        End Property

        Friend ReadOnly Property _51Column() As DataColumn
            Get
                Return Me.column_51
            End Get
        End Property

        Friend ReadOnly Property _52Column() As DataColumn
            Get
                Return Me.column_52
            End Get
        End Property

        Friend ReadOnly Property _53Column() As DataColumn
            Get
                Return Me.column_53
            End Get
        End Property

        Friend ReadOnly Property _54Column() As DataColumn
            Get
                Return Me.column_54
            End Get
        End Property

        Friend ReadOnly Property _55Column() As DataColumn
            Get
                Return Me.column_55
            End Get
        End Property

        Friend ReadOnly Property _56Column() As DataColumn
            Get
                Return Me.column_56
            End Get
        End Property

        Friend ReadOnly Property _57Column() As DataColumn
            Get
                Return Me.column_57
            End Get
        End Property

        Friend ReadOnly Property _58Column() As DataColumn
            Get
                Return Me.column_58
            End Get
        End Property

        Friend ReadOnly Property _59Column() As DataColumn
            Get
                Return Me.column_59
            End Get
        End Property

        ''' <summary>
        ''' _60Column is the last of the numbered accessors for this table.
        ''' </summary>
        Friend ReadOnly Property _60Column() As DataColumn
            Get
                Return Me.column_60
            End Get
        End Property

        Friend ReadOnly Property CategoryColumn() As DataColumn
            Get
                ' Category is the only named column declared after the numbered ones.
                Return Me.columnCategory
            End Get
        End Property

    End Class

    ''' <summary>
    ''' This event argument class carries one row and the action that applied to it. Both properties
    ''' are read-only, so a handler cannot alter what other handlers receive.
    ''' </summary>
    Public Class tblReportsRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' Neither argument is checked, so a Nothing row is stored as given.
        ''' </summary>
        Public Sub New(ByVal row As tblReportsRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        ''' <summary>
        ''' A ReadOnly auto-property can be assigned only in the constructor, which fixes Row and
        ''' Action once the object exists.
        ''' </summary>
        Public ReadOnly Property Row() As tblReportsRow
        Public ReadOnly Property Action() As DataRowAction
    End Class

    Partial Public Class PullDownListsDataTable

        ''' <summary>
        ''' These events follow the same pattern as the tblReports events, using the
        ''' PullDownListsRowChangeEventHandler type.
        ''' </summary>
        Public Event PullDownListsRowChanging As PullDownListsRowChangeEventHandler
        Public Event PullDownListsRowChanged As PullDownListsRowChangeEventHandler
        Public Event PullDownListsRowDeleting As PullDownListsRowChangeEventHandler
        Public Event PullDownListsRowDeleted As PullDownListsRowChangeEventHandler

        Public Sub New()
            ' The name is set first so that it differs from tblReports when the dataset adds this
            ' table, which keeps Tables.Add from throwing DuplicateNameException.
            Me.TableName = "PullDownLists"
            ' As with tblReports, BeginInit and EndInit bracket InitClass so that deferred
            ' settings are applied together at EndInit.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                ' Deleted rows that are not yet accepted remain in Rows and are counted here.
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property IDColumn() As DataColumn
            Get
                ' Both nested table classes declare IDColumn and the numbered accessors, and each
                ' returns its own table's field. A column object from one table cannot be used on
                ' rows of the other.
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Each accessor returns its stored field directly, with no lookup or null check.
        ''' </summary>
        Friend ReadOnly Property Work_CodeColumn() As DataColumn
            Get
                Return Me.columnWork_Code
            End Get
        End Property

        Friend ReadOnly Property Work_Code_DescriptionColumn() As DataColumn
            Get
                Return Me.columnWork_Code_Description
            End Get
        End Property

        Friend ReadOnly Property Document_LocationColumn() As DataColumn
            Get
                Return Me.columnDocument_Location
            End Get
        End Property

        Friend ReadOnly Property Type_of_SurveyColumn() As DataColumn
            Get
                Return Me.columnType_of_Survey
            End Get
        End Property

        Friend ReadOnly Property Job_InstructionsColumn() As DataColumn
            Get
                Return Me.columnJob_Instructions
            End Get
        End Property

        Friend ReadOnly Property Type_of_WorkColumn() As DataColumn
            Get
                Return Me.columnType_of_Work
            End Get
        End Property

        Friend ReadOnly Property Credit_Card_TypeColumn() As DataColumn
            Get
                Return Me.columnCredit_Card_Type
            End Get
        End Property

        Friend ReadOnly Property TownshipColumn() As DataColumn
            Get
                Return Me.columnTownship
            End Get
        End Property

        Friend ReadOnly Property _Wetlands_Column() As DataColumn
            Get
                Return Me.column_Wetlands_
            End Get
        End Property

        Friend ReadOnly Property _Trees_Column() As DataColumn
            Get
                Return Me.column_Trees_
            End Get
        End Property

        Friend ReadOnly Property _Slope_Column() As DataColumn
            Get
                Return Me.column_Slope_
            End Get
        End Property

        Friend ReadOnly Property _Improvements_Column() As DataColumn
            Get
                Return Me.column_Improvements_
            End Get
        End Property

        Friend ReadOnly Property _Brush_Column() As DataColumn
            Get
                Return Me.column_Brush_
            End Get
        End Property

        Friend ReadOnly Property _Access_Column() As DataColumn
            Get
                Return Me.column_Access_
            End Get
        End Property

        Friend ReadOnly Property SectionColumn() As DataColumn
            Get
                Return Me.columnSection
            End Get
        End Property

        Friend ReadOnly Property RangeColumn() As DataColumn
            Get
                Return Me.columnRange
            End Get
        End Property

        Friend ReadOnly Property QuartersColumn() As DataColumn
            Get
                Return Me.columnQuarters
            End Get
        End Property

        Friend ReadOnly Property PriorityColumn() As DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property

        Friend ReadOnly Property Payment_PlanColumn() As DataColumn
            Get
                Return Me.columnPayment_Plan
            End Get
        End Property

        Friend ReadOnly Property Payment_MethodColumn() As DataColumn
            Get
                Return Me.columnPayment_Method
            End Get
        End Property

        Friend ReadOnly Property Current_StatusColumn() As DataColumn
            Get
                Return Me.columnCurrent_Status
            End Get
        End Property

        ''' <summary>
        ''' The name is used as it stands and returns its field like the others.
        ''' </summary>
        Friend ReadOnly Property _Numbers_0_20Column() As DataColumn
            Get
                Return Me.column_Numbers_0_20
            End Get
        End Property

        Friend ReadOnly Property Employee_Hidden_CategoryColumn() As DataColumn
            Get
                Return Me.columnEmployee_Hidden_Category
            End Get
        End Property

        Friend ReadOnly Property CountyColumn() As DataColumn
            Get
                Return Me.columnCounty
            End Get
        End Property

        Friend ReadOnly Property Communications_TypeColumn() As DataColumn
            Get
                Return Me.columnCommunications_Type
            End Get
        End Property

        Friend ReadOnly Property Billing_TypesColumn() As DataColumn
            Get
                Return Me.columnBilling_Types
            End Get
        End Property

        Friend ReadOnly Property Billing_StatusColumn() As DataColumn
            Get
                Return Me.columnBilling_Status
            End Get
        End Property

        Friend ReadOnly Property AreaColumn() As DataColumn
            Get
                Return Me.columnArea
            End Get
        End Property

        Friend ReadOnly Property AreaCodeColumn() As DataColumn
            Get
                Return Me.columnAreaCode
            End Get
        End Property

        Friend ReadOnly Property Lot_SizeColumn() As DataColumn
            Get
                Return Me.columnLot_Size
            End Get
        End Property

        Friend ReadOnly Property JurisdictionColumn() As DataColumn
            Get
                Return Me.columnJurisdiction
            End Get
        End Property

        Friend ReadOnly Property Contact_TitleColumn() As DataColumn
            Get
                Return Me.columnContact_Title
            End Get
        End Property

        ''' <summary>
        ''' The name is used as it stands; only the field reference is returned.
        ''' </summary>
        Friend ReadOnly Property _Is_this_a_Type_of_Survey_Column() As DataColumn
            Get
                Return Me.column_Is_this_a_Type_of_Survey_
            End Get
        End Property

        Friend ReadOnly Property _Is_this_a_Document_Column() As DataColumn
            Get
                Return Me.column_Is_this_a_Document_
            End Get
        End Property

        Friend ReadOnly Property _ROS_Column() As DataColumn
            Get
                Return Me.column_ROS_
            End Get
        End Property

        Friend ReadOnly Property _OFFICE_Column() As DataColumn
            Get
                Return Me.column_OFFICE_
            End Get
        End Property

        Friend ReadOnly Property _FIELD_Column() As DataColumn
            Get
                Return Me.column_FIELD_
            End Get
        End Property

        Friend ReadOnly Property TimeOfDayColumn() As DataColumn
            Get
                Return Me.columnTimeOfDay
            End Get
        End Property

        Friend ReadOnly Property Base_Survey_CostColumn() As DataColumn
            Get
                Return Me.columnBase_Survey_Cost
            End Get
        End Property

        ''' <summary>
        ''' The ...Value accessors return column objects separate from the similarly named bracketed
        ''' columns above, so each needs its own reference.
        ''' </summary>
        Friend ReadOnly Property WetlandsValueColumn() As DataColumn
            Get
                Return Me.columnWetlandsValue
            End Get
        End Property

        Friend ReadOnly Property TreesValueColumn() As DataColumn
            Get
                Return Me.columnTreesValue
            End Get
        End Property

        Friend ReadOnly Property SlopeValueColumn() As DataColumn
            Get
                Return Me.columnSlopeValue
            End Get
        End Property

        Friend ReadOnly Property ImprovementsValueColumn() As DataColumn
            Get
                Return Me.columnImprovementsValue
            End Get
        End Property

        Friend ReadOnly Property BrushValueColumn() As DataColumn
            Get
                Return Me.columnBrushValue
            End Get
        End Property

        Friend ReadOnly Property AccessValueColumn() As DataColumn
            Get
                Return Me.columnAccessValue
            End Get
        End Property

        Friend ReadOnly Property CityDistanceColumn() As DataColumn
            Get
                Return Me.columnCityDistance
            End Get
        End Property

        Friend ReadOnly Property BaseFieldHoursColumn() As DataColumn
            Get
                Return Me.columnBaseFieldHours
            End Get
        End Property

        Friend ReadOnly Property BaseOfficeHoursColumn() As DataColumn
            Get
                Return Me.columnBaseOfficeHours
            End Get
        End Property

        Friend ReadOnly Property Expense_TypeColumn() As DataColumn
            Get
                Return Me.columnExpense_Type
            End Get
        End Property

        Friend ReadOnly Property EmployeeBillingRateColumn() As DataColumn
            Get
                Return Me.columnEmployeeBillingRate
            End Get
        End Property

        Friend ReadOnly Property EmployeeBillingDescriptionColumn() As DataColumn
            Get
                Return Me.columnEmployeeBillingDescription
            End Get
        End Property

        Friend ReadOnly Property TypeOfDocumentColumn() As DataColumn
            Get
                Return Me.columnTypeOfDocument
            End Get
        End Property

        ''' <summary>
        ''' This table has thirteen numbered accessors, _1Column through _13Column. Each returns the
        ''' column_N field of this table, not the tblReports field of the same number.
        ''' </summary>
        Friend ReadOnly Property _1Column() As DataColumn
            Get
                Return Me.column_1
            End Get
        End Property

        Friend ReadOnly Property _2Column() As DataColumn
            Get
                Return Me.column_2
            End Get
        End Property

        Friend ReadOnly Property _3Column() As DataColumn
            Get
                Return Me.column_3
            End Get
        End Property

        Friend ReadOnly Property _4Column() As DataColumn
            Get
                Return Me.column_4
            End Get
        End Property

        Friend ReadOnly Property _5Column() As DataColumn
            Get
                Return Me.column_5
            End Get
        End Property

        Friend ReadOnly Property _6Column() As DataColumn
            Get
                Return Me.column_6
            End Get
        End Property

        Friend ReadOnly Property _7Column() As DataColumn
            Get
                Return Me.column_7
            End Get
        End Property

        Friend ReadOnly Property _8Column() As DataColumn
            Get
                Return Me.column_8
            End Get
        End Property

        Friend ReadOnly Property _9Column() As DataColumn
            Get
                Return Me.column_9
            End Get
        End Property

        Friend ReadOnly Property _10Column() As DataColumn
            Get
                Return Me.column_10
            End Get
        End Property

        Friend ReadOnly Property _11Column() As DataColumn
            Get
                Return Me.column_11
            End Get
        End Property

        Friend ReadOnly Property _12Column() As DataColumn
            Get
                Return Me.column_12
            End Get
        End Property

        Friend ReadOnly Property _13Column() As DataColumn
            Get
                ' _13Column is the last numbered accessor for PullDownLists.
                Return Me.column_13
            End Get
        End Property

    End Class

End Class
