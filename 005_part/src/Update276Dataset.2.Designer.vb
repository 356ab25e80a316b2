Partial Public Class Update276Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PullDownListsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnWork_Code As Global.System.Data.DataColumn
        
        Private columnWork_Code_Description As Global.System.Data.DataColumn
        
        Private columnDocument_Location As Global.System.Data.DataColumn
        
        Private columnType_of_Survey As Global.System.Data.DataColumn
        
        Private columnJob_Instructions As Global.System.Data.DataColumn
        
        Private columnType_of_Work As Global.System.Data.DataColumn
        
        Private columnCredit_Card_Type As Global.System.Data.DataColumn
        
        Private columnTownship As Global.System.Data.DataColumn
        
        Private column_Wetlands_ As Global.System.Data.DataColumn
        
        Private column_Trees_ As Global.System.Data.DataColumn
        
        Private column_Slope_ As Global.System.Data.DataColumn
        
        Private column_Improvements_ As Global.System.Data.DataColumn
        
        Private column_Brush_ As Global.System.Data.DataColumn
        
        Private column_Access_ As Global.System.Data.DataColumn
        
        Private columnSection As Global.System.Data.DataColumn
        
        Private columnRange As Global.System.Data.DataColumn
        
        Private columnQuarters As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnPayment_Plan As Global.System.Data.DataColumn
        
        Private columnPayment_Method As Global.System.Data.DataColumn
        
        Private columnCurrent_Status As Global.System.Data.DataColumn
        
        Private column_Numbers_0_20 As Global.System.Data.DataColumn
        
        Private columnEmployee_Hidden_Category As Global.System.Data.DataColumn
        
        Private columnCounty As Global.System.Data.DataColumn
        
        Private columnCommunications_Type As Global.System.Data.DataColumn
        
        Private columnBilling_Types As Global.System.Data.DataColumn
        
        Private columnBilling_Status As Global.System.Data.DataColumn
        
        Private columnArea As Global.System.Data.DataColumn
        
        Private columnAreaCode As Global.System.Data.DataColumn
        
        Private columnLot_Size As Global.System.Data.DataColumn
        
        Private columnJurisdiction As Global.System.Data.DataColumn
        
        Private columnContact_Title As Global.System.Data.DataColumn
        
        Private column_Is_this_a_Type_of_Survey_ As Global.System.Data.DataColumn
        
        Private column_Is_this_a_Document_ As Global.System.Data.DataColumn
        
        Private column_ROS_ As Global.System.Data.DataColumn
        
        Private column_OFFICE_ As Global.System.Data.DataColumn
        
        Private column_FIELD_ As Global.System.Data.DataColumn
        
        Private columnTimeOfDay As Global.System.Data.DataColumn
        
        Private columnBase_Survey_Cost As Global.System.Data.DataColumn
        
        Private columnWetlandsValue As Global.System.Data.DataColumn
        
        Private columnTreesValue As Global.System.Data.DataColumn
        
        Private columnSlopeValue As Global.System.Data.DataColumn
        
        Private columnImprovementsValue As Global.System.Data.DataColumn
        
        Private columnBrushValue As Global.System.Data.DataColumn
        
        Private columnAccessValue As Global.System.Data.DataColumn
        
        Private columnCityDistance As Global.System.Data.DataColumn
        
        Private columnBaseFieldHours As Global.System.Data.DataColumn
        
        Private columnBaseOfficeHours As Global.System.Data.DataColumn
        
        Private columnExpense_Type As Global.System.Data.DataColumn
        
        Private columnEmployeeBillingRate As Global.System.Data.DataColumn
        
        Private columnEmployeeBillingDescription As Global.System.Data.DataColumn
        
        Private columnTypeOfDocument As Global.System.Data.DataColumn
        
        Private column_1 As Global.System.Data.DataColumn
        
        Private column_2 As Global.System.Data.DataColumn
        
        Private column_3 As Global.System.Data.DataColumn
        
        Private column_4 As Global.System.Data.DataColumn
        
        Private column_5 As Global.System.Data.DataColumn
        
        Private column_6 As Global.System.Data.DataColumn
        
        Private column_7 As Global.System.Data.DataColumn
        
        Private column_8 As Global.System.Data.DataColumn
        
        Private column_9 As Global.System.Data.DataColumn
        
        Private column_10 As Global.System.Data.DataColumn
        
        Private column_11 As Global.System.Data.DataColumn
        
        Private column_12 As Global.System.Data.DataColumn
        
        Private column_13 As Global.System.Data.DataColumn
        
        Private column_14 As Global.System.Data.DataColumn
        
        Private column_15 As Global.System.Data.DataColumn
        
        Private column_16 As Global.System.Data.DataColumn
        
        Private column_21 As Global.System.Data.DataColumn
        
        Private column_22 As Global.System.Data.DataColumn
        
        Private column_41 As Global.System.Data.DataColumn
        
        Private column_42 As Global.System.Data.DataColumn
        
        Private column_51 As Global.System.Data.DataColumn
        
        Private column_52 As Global.System.Data.DataColumn
        
        Private column_53 As Global.System.Data.DataColumn
        
        Private columnTabs As Global.System.Data.DataColumn
        
        Private columnTabsA As Global.System.Data.DataColumn
        
        Private columnTabsB As Global.System.Data.DataColumn
        
        Private columnBilling_Cycle As Global.System.Data.DataColumn
        
        Private columnSite_Grid As Global.System.Data.DataColumn
        
        Private columnCustom_1 As Global.System.Data.DataColumn
        
        Private columnCustom_2 As Global.System.Data.DataColumn
        
        Private columnCustom_3 As Global.System.Data.DataColumn
        
        Private columnCustom_4 As Global.System.Data.DataColumn
        
        Private columnCustom_5 As Global.System.Data.DataColumn
        
        Private columnCustom_6 As Global.System.Data.DataColumn
        
        Private columnCustom_7 As Global.System.Data.DataColumn
        
        Private columnCustom_8 As Global.System.Data.DataColumn
        
        Private columnGridZone As Global.System.Data.DataColumn
        
        Private columnReport_Category As Global.System.Data.DataColumn
        
        Private columnPaper_Size As Global.System.Data.DataColumn
        
        Private columnHeight As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        Private columnOrientation As Global.System.Data.DataColumn
        
        Private columnPeople_in_Crew As Global.System.Data.DataColumn
        
        Private columnAutoInsertCode As Global.System.Data.DataColumn
        
        Private columnItemizeForExport As Global.System.Data.DataColumn
        
        Private columnHoizontalDatum As Global.System.Data.DataColumn
        
        Private columnVerticalDatum As Global.System.Data.DataColumn
        
        Private columnHorizontalMethod As Global.System.Data.DataColumn
        
        Private columnVerticalMethod As Global.System.Data.DataColumn
        
        Friend ReadOnly Property _14Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_14
            End Get
        End Property
        
        Friend ReadOnly Property _15Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_15
            End Get
        End Property
        
        Friend ReadOnly Property _16Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_16
            End Get
        End Property
        
        Friend ReadOnly Property _21Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_21
            End Get
        End Property
        
        Friend ReadOnly Property _22Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_22
            End Get
        End Property
        
        Friend ReadOnly Property _41Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_41
            End Get
        End Property
        
        Friend ReadOnly Property _42Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_42
            End Get
        End Property
        
        Friend ReadOnly Property _51Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_51
            End Get
        End Property
        
        Friend ReadOnly Property _52Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_52
            End Get
        End Property
        
        Friend ReadOnly Property _53Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_53
            End Get
        End Property
        
        Friend ReadOnly Property TabsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTabs
            End Get
        End Property
        
        Friend ReadOnly Property TabsAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTabsA
            End Get
        End Property
        
        Friend ReadOnly Property TabsBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTabsB
            End Get
        End Property
        
        Friend ReadOnly Property Billing_CycleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilling_Cycle
            End Get
        End Property
        
        Friend ReadOnly Property Site_GridColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSite_Grid
            End Get
        End Property
        
        Friend ReadOnly Property Custom_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_1
            End Get
        End Property
        
        Friend ReadOnly Property Custom_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_2
            End Get
        End Property
        
        Friend ReadOnly Property Custom_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_3
            End Get
        End Property
        
        Friend ReadOnly Property Custom_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_4
            End Get
        End Property
        
        Friend ReadOnly Property Custom_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_5
            End Get
        End Property
        
        Friend ReadOnly Property Custom_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_6
            End Get
        End Property
        
        Friend ReadOnly Property Custom_7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_7
            End Get
        End Property
        
        Friend ReadOnly Property Custom_8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_8
            End Get
        End Property
        
        Friend ReadOnly Property GridZoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGridZone
            End Get
        End Property
        
        Friend ReadOnly Property Report_CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReport_Category
            End Get
        End Property
        
        Friend ReadOnly Property Paper_SizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaper_Size
            End Get
        End Property
        
        Friend ReadOnly Property HeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeight
            End Get
        End Property
        
        Friend ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property
        
        Friend ReadOnly Property OrientationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrientation
            End Get
        End Property
        
        Friend ReadOnly Property People_in_CrewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeople_in_Crew
            End Get
        End Property
        
        Friend ReadOnly Property AutoInsertCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutoInsertCode
            End Get
        End Property
        
        Friend ReadOnly Property ItemizeForExportColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemizeForExport
            End Get
        End Property
        
        Friend ReadOnly Property HoizontalDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHoizontalDatum
            End Get
        End Property
        
        Friend ReadOnly Property VerticalDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerticalDatum
            End Get
        End Property
        
        Friend ReadOnly Property HorizontalMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHorizontalMethod
            End Get
        End Property
        
        Friend ReadOnly Property VerticalMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerticalMethod
            End Get
        End Property
        
        Default Public ReadOnly Property Item(ByVal index As Integer) As PullDownListsRow
            Get
                Return CType(Me.Rows(index),PullDownListsRow)
            End Get
        End Property
        
        Public Overloads Sub AddPullDownListsRow(ByVal row As PullDownListsRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddPullDownListsRow( _
                    ByVal Work_Code As String,  _
                    ByVal Work_Code_Description As String,  _
                    ByVal Document_Location As String,  _
                    ByVal Type_of_Survey As String,  _
                    ByVal Job_Instructions As String,  _
                    ByVal Type_of_Work As String,  _
                    ByVal Credit_Card_Type As String,  _
                    ByVal Township As String,  _
                    ByVal _Wetlands_ As String,  _
                    ByVal _Trees_ As String,  _
                    ByVal _Slope_ As String,  _
                    ByVal _Improvements_ As String,  _
                    ByVal _Brush_ As String,  _
                    ByVal _Access_ As String,  _
                    ByVal Section As String,  _
                    ByVal Range As String,  _
                    ByVal Quarters As String,  _
                    ByVal Priority As String,  _
                    ByVal Payment_Plan As String,  _
                    ByVal Payment_Method As String,  _
                    ByVal Current_Status As String,  _
                    ByVal _Numbers_0_20 As String,  _
                    ByVal Employee_Hidden_Category As String,  _
                    ByVal County As String,  _
                    ByVal Communications_Type As String,  _
                    ByVal Billing_Types As String,  _
                    ByVal Billing_Status As String,  _
                    ByVal Area As String,  _
                    ByVal AreaCode As String,  _
                    ByVal Lot_Size As String,  _
                    ByVal Jurisdiction As String,  _
                    ByVal Contact_Title As String,  _
                    ByVal _Is_this_a_Type_of_Survey_ As Boolean,  _
                    ByVal _Is_this_a_Document_ As Boolean,  _
                    ByVal _ROS_ As Boolean,  _
                    ByVal _OFFICE_ As Boolean,  _
                    ByVal _FIELD_ As Boolean,  _
                    ByVal TimeOfDay As String,  _
                    ByVal Base_Survey_Cost As Decimal,  _
                    ByVal WetlandsValue As Integer,  _
                    ByVal TreesValue As Integer,  _
                    ByVal SlopeValue As Integer,  _
                    ByVal ImprovementsValue As Integer,  _
                    ByVal BrushValue As Integer,  _
                    ByVal AccessValue As Integer,  _
                    ByVal CityDistance As Single,  _
                    ByVal BaseFieldHours As Integer,  _
                    ByVal BaseOfficeHours As Integer,  _
                    ByVal Expense_Type As String,  _
                    ByVal EmployeeBillingRate As Decimal,  _
                    ByVal EmployeeBillingDescription As String,  _
                    ByVal TypeOfDocument As String,  _
                    ByVal _1 As String,  _
                    ByVal _2 As String,  _
                    ByVal _3 As String,  _
                    ByVal _4 As String,  _
                    ByVal _5 As String,  _
                    ByVal _6 As String,  _
                    ByVal _7 As String,  _
                    ByVal _8 As String,  _
                    ByVal _9 As String,  _
                    ByVal _10 As String,  _
                    ByVal _11 As String,  _
                    ByVal _12 As String,  _
                    ByVal _13 As String,  _
                    ByVal _14 As String,  _
                    ByVal _15 As String,  _
                    ByVal _16 As String,  _
                    ByVal _21 As Integer,  _
                    ByVal _22 As Integer,  _
                    ByVal _41 As Boolean,  _
                    ByVal _42 As Boolean,  _
                    ByVal _51 As Decimal,  _
                    ByVal _52 As Decimal,  _
                    ByVal _53 As Decimal,  _
                    ByVal Tabs As String,  _
                    ByVal TabsA As Integer,  _
                    ByVal TabsB As Integer,  _
                    ByVal Billing_Cycle As String,  _
                    ByVal Site_Grid As String,  _
                    ByVal Custom_1 As String,  _
                    ByVal Custom_2 As String,  _
                    ByVal Custom_3 As String,  _
                    ByVal Custom_4 As String,  _
                    ByVal Custom_5 As String,  _
                    ByVal Custom_6 As String,  _
                    ByVal Custom_7 As String,  _
                    ByVal Custom_8 As String,  _
                    ByVal GridZone As String,  _
                    ByVal Report_Category As String,  _
                    ByVal Paper_Size As String,  _
                    ByVal Height As String,  _
                    ByVal Width As String,  _
                    ByVal Orientation As String,  _
                    ByVal People_in_Crew As String,  _
                    ByVal AutoInsertCode As String,  _
                    ByVal ItemizeForExport As Boolean,  _
                    ByVal HoizontalDatum As String,  _
                    ByVal VerticalDatum As String,  _
                    ByVal HorizontalMethod As String,  _
                    ByVal VerticalMethod As String) As PullDownListsRow
            Dim rowPullDownListsRow As PullDownListsRow = CType(Me.NewRow,PullDownListsRow)
            rowPullDownListsRow.ItemArray = New Object() {Nothing, Work_Code, Work_Code_Description, Document_Location, Type_of_Survey, Job_Instructions, Type_of_Work, Credit_Card_Type, Township, _Wetlands_, _Trees_, _Slope_, _Improvements_, _Brush_, _Access_, Section, Range, Quarters, Priority, Payment_Plan, Payment_Method, Current_Status, _Numbers_0_20, Employee_Hidden_Category, County, Communications_Type, Billing_Types, Billing_Status, Area, AreaCode, Lot_Size, Jurisdiction, Contact_Title, _Is_this_a_Type_of_Survey_, _Is_this_a_Document_, _ROS_, _OFFICE_, _FIELD_, TimeOfDay, Base_Survey_Cost, WetlandsValue, TreesValue, SlopeValue, ImprovementsValue, BrushValue, AccessValue, CityDistance, BaseFieldHours, BaseOfficeHours, Expense_Type, EmployeeBillingRate, EmployeeBillingDescription, TypeOfDocument, _1, _2, _3, _4, _5, _6, _7, _8, _9, _10, _11, _12, _13, _14, _15, _16, _21, _22, _41, _42, _51, _52, _53, Tabs, TabsA, TabsB, Billing_Cycle, Site_Grid, Custom_1, Custom_2, Custom_3, Custom_4, Custom_5, Custom_6, Custom_7, Custom_8, GridZone, Report_Category, Paper_Size, Height, Width, Orientation, People_in_Crew, AutoInsertCode, ItemizeForExport, HoizontalDatum, VerticalDatum, HorizontalMethod, VerticalMethod}
            Me.Rows.Add(rowPullDownListsRow)
            Return rowPullDownListsRow
        End Function
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PullDownListsDataTable = CType(MyBase.Clone,PullDownListsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PullDownListsDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnID = Me.Columns("ID")
            Me.columnWork_Code = Me.Columns("Work Code")
            Me.columnWork_Code_Description = Me.Columns("Work Code Description")
            Me.columnDocument_Location = Me.Columns("Document Location")
            Me.columnType_of_Survey = Me.Columns("Type of Survey")
            Me.columnJob_Instructions = Me.Columns("Job Instructions")
            Me.columnType_of_Work = Me.Columns("Type of Work")
            Me.columnCredit_Card_Type = Me.Columns("Credit Card Type")
            Me.columnTownship = Me.Columns("Township")
            Me.column_Wetlands_ = Me.Columns("Wetlands?")
            Me.column_Trees_ = Me.Columns("Trees?")
            Me.column_Slope_ = Me.Columns("Slope?")
            Me.column_Improvements_ = Me.Columns("Improvements?")
            Me.column_Brush_ = Me.Columns("Brush?")
            Me.column_Access_ = Me.Columns("Access?")
            Me.columnSection = Me.Columns("Section")
            Me.columnRange = Me.Columns("Range")
            Me.columnQuarters = Me.Columns("Quarters")
            Me.columnPriority = Me.Columns("Priority")
            Me.columnPayment_Plan = Me.Columns("Payment Plan")
            Me.columnPayment_Method = Me.Columns("Payment Method")
            Me.columnCurrent_Status = Me.Columns("Current Status")
            Me.column_Numbers_0_20 = Me.Columns("Numbers 0-20")
            Me.columnEmployee_Hidden_Category = Me.Columns("Employee Hidden Category")
            Me.columnCounty = Me.Columns("County")
            Me.columnCommunications_Type = Me.Columns("Communications Type")
            Me.columnBilling_Types = Me.Columns("Billing Types")
            Me.columnBilling_Status = Me.Columns("Billing Status")
            Me.columnArea = Me.Columns("Area")
            Me.columnAreaCode = Me.Columns("AreaCode")
            Me.columnLot_Size = Me.Columns("Lot Size")
            Me.columnJurisdiction = Me.Columns("Jurisdiction")
            Me.columnContact_Title = Me.Columns("Contact Title")
            Me.column_Is_this_a_Type_of_Survey_ = Me.Columns("Is this a Type of Survey?")
            Me.column_Is_this_a_Document_ = Me.Columns("Is this a Document?")
            Me.column_ROS_ = Me.Columns("ROS?")
            Me.column_OFFICE_ = Me.Columns("OFFICE?")
            Me.column_FIELD_ = Me.Columns("FIELD?")
            Me.columnTimeOfDay = Me.Columns("TimeOfDay")
            Me.columnBase_Survey_Cost = Me.Columns("Base Survey Cost")
            Me.columnWetlandsValue = Me.Columns("WetlandsValue")
            Me.columnTreesValue = Me.Columns("TreesValue")
            Me.columnSlopeValue = Me.Columns("SlopeValue")
            Me.columnImprovementsValue = Me.Columns("ImprovementsValue")
            Me.columnBrushValue = Me.Columns("BrushValue")
            Me.columnAccessValue = Me.Columns("AccessValue")
            Me.columnCityDistance = Me.Columns("CityDistance")
            Me.columnBaseFieldHours = Me.Columns("BaseFieldHours")
            Me.columnBaseOfficeHours = Me.Columns("BaseOfficeHours")
            Me.columnExpense_Type = Me.Columns("Expense Type")
            Me.columnEmployeeBillingRate = Me.Columns("EmployeeBillingRate")
            Me.columnEmployeeBillingDescription = Me.Columns("EmployeeBillingDescription")
            Me.columnTypeOfDocument = Me.Columns("TypeOfDocument")
            Me.column_1 = Me.Columns("1")
            Me.column_2 = Me.Columns("2")
            Me.column_3 = Me.Columns("3")
            Me.column_4 = Me.Columns("4")
            Me.column_5 = Me.Columns("5")
            Me.column_6 = Me.Columns("6")
            Me.column_7 = Me.Columns("7")
            Me.column_8 = Me.Columns("8")
            Me.column_9 = Me.Columns("9")
            Me.column_10 = Me.Columns("10")
            Me.column_11 = Me.Columns("11")
            Me.column_12 = Me.Columns("12")
            Me.column_13 = Me.Columns("13")
            Me.column_14 = Me.Columns("14")
            Me.column_15 = Me.Columns("15")
            Me.column_16 = Me.Columns("16")
            Me.column_21 = Me.Columns("21")
            Me.column_22 = Me.Columns("22")
            Me.column_41 = Me.Columns("41")
            Me.column_42 = Me.Columns("42")
            Me.column_51 = Me.Columns("51")
            Me.column_52 = Me.Columns("52")
            Me.column_53 = Me.Columns("53")
            Me.columnTabs = Me.Columns("Tabs")
            Me.columnTabsA = Me.Columns("TabsA")
            Me.columnTabsB = Me.Columns("TabsB")
            Me.columnBilling_Cycle = Me.Columns("Billing Cycle")
            Me.columnSite_Grid = Me.Columns("Site Grid")
            Me.columnCustom_1 = Me.Columns("Custom 1")
            Me.columnCustom_2 = Me.Columns("Custom 2")
            Me.columnCustom_3 = Me.Columns("Custom 3")
            Me.columnCustom_4 = Me.Columns("Custom 4")
            Me.columnCustom_5 = Me.Columns("Custom 5")
            Me.columnCustom_6 = Me.Columns("Custom 6")
            Me.columnCustom_7 = Me.Columns("Custom 7")
            Me.columnCustom_8 = Me.Columns("Custom 8")
            Me.columnGridZone = Me.Columns("GridZone")
            Me.columnReport_Category = Me.Columns("Report Category")
            Me.columnPaper_Size = Me.Columns("Paper Size")
            Me.columnHeight = Me.Columns("Height")
            Me.columnWidth = Me.Columns("Width")
            Me.columnOrientation = Me.Columns("Orientation")
            Me.columnPeople_in_Crew = Me.Columns("People in Crew")
            Me.columnAutoInsertCode = Me.Columns("AutoInsertCode")
            Me.columnItemizeForExport = Me.Columns("ItemizeForExport")
            Me.columnHoizontalDatum = Me.Columns("HoizontalDatum")
            Me.columnVerticalDatum = Me.Columns("VerticalDatum")
            Me.columnHorizontalMethod = Me.Columns("HorizontalMethod")
            Me.columnVerticalMethod = Me.Columns("VerticalMethod")
        End Sub
        
    End Class
    
End Class
