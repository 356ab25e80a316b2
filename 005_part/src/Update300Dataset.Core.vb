''' <summary>
''' The DataSet part of Update300Dataset, the table members its designer pieces lack, and the
''' tables of the 3.00 step that have no piece: TemplateList, tblContractTypes and the three site
''' condition tables.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Partial Public Class Update300Dataset

    ''' <summary>
    ''' Builds the whole set up front: each table is created by its own parameterless constructor,
    ''' which gives it its name, and is added here before any caller can reach the typed properties.
    ''' Table names must stay distinct, because adding a second table under a name already in Tables
    ''' throws DuplicateNameException.
    ''' </summary>
    Public Sub New()
        ' DataSetName becomes the root element name when the set is written to or read from XML.
        ' Changing it changes the XML shape that any reader of that XML expects.
        Me.DataSetName = "Update300Dataset"
        ' A fixed en-US locale applies to every table that sets no locale of its own. String
        ' comparison and sorting, including key lookups on string keys such as TemplateList's
        ' Filename, then behave the same whatever the user's regional settings are.
        Me.Locale = New Globalization.CultureInfo("en-US")
        ' Tables are added in this order, which also fixes their numeric index in Tables. The
        ' typed properties below look tables up by name, so the order matters only to code that
        ' indexes Tables by number.
        Me.Tables.Add(New PullDownListsDataTable)
        Me.Tables.Add(New tblProjectsDataTable)
        Me.Tables.Add(New TemplateListDataTable)
        Me.Tables.Add(New tblContractTypesDataTable)
        ' The three site condition tables come last. No DataRelation is added between them here,
        ' so links such as CategoryID in tblSiteCondValues and tblSiteConditions are matched only
        ' by value, not enforced by the set.
        Me.Tables.Add(New tblSiteCondCategoryDataTable)
        Me.Tables.Add(New tblSiteCondValuesDataTable)
        Me.Tables.Add(New tblSiteConditionsDataTable)
    End Sub

    ''' <summary>
    ''' Each typed property casts the table stored under its name. If no table has that name, Tables
    ''' returns Nothing and so does the property. If a table of another class sits under the name,
    ''' CType throws InvalidCastException.
    ''' </summary>
    Public ReadOnly Property PullDownLists() As PullDownListsDataTable
        Get
            Return CType(Me.Tables("PullDownLists"), PullDownListsDataTable)
        End Get
    End Property

    ''' <summary>
    ''' The lookup key must equal the TableName the tblProjectsDataTable constructor assigns.
    ''' Renaming only one side makes this property return Nothing.
    ''' </summary>
    Public ReadOnly Property tblProjects() As tblProjectsDataTable
        Get
            Return CType(Me.Tables("tblProjects"), tblProjectsDataTable)
        End Get
    End Property

    ''' <summary>
    ''' The lookup works only while TemplateListDataTable's constructor keeps naming its table
    ''' "TemplateList".
    ''' </summary>
    Public ReadOnly Property TemplateList() As TemplateListDataTable
        Get
            Return CType(Me.Tables("TemplateList"), TemplateListDataTable)
        End Get
    End Property

    ''' <summary>
    ''' The lookup works only if the table's name is exactly tblContractTypes. The class below
    ''' passes that same string as the first argument to its base constructor, and the three site
    ''' condition tables follow the same pairing.
    ''' </summary>
    Public ReadOnly Property tblContractTypes() As tblContractTypesDataTable
        Get
            Return CType(Me.Tables("tblContractTypes"), tblContractTypesDataTable)
        End Get
    End Property

    Public ReadOnly Property tblSiteCondCategory() As tblSiteCondCategoryDataTable
        Get
            Return CType(Me.Tables("tblSiteCondCategory"), tblSiteCondCategoryDataTable)
        End Get
    End Property

    Public ReadOnly Property tblSiteCondValues() As tblSiteCondValuesDataTable
        Get
            Return CType(Me.Tables("tblSiteCondValues"), tblSiteCondValuesDataTable)
        End Get
    End Property

    Public ReadOnly Property tblSiteConditions() As tblSiteConditionsDataTable
        Get
            Return CType(Me.Tables("tblSiteConditions"), tblSiteConditionsDataTable)
        End Get
    End Property

    ''' <summary>
    ''' Handler shape for the typed PullDownLists row events. The sender is the table, and the args
    ''' carry the typed row together with the DataRowAction that DataTable reported.
    ''' </summary>
    Public Delegate Sub PullDownListsRowChangeEventHandler(ByVal sender As Object, ByVal e As PullDownListsRowChangeEvent)
    Public Delegate Sub tblProjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblProjectsRowChangeEvent)
    ''' <summary>
    ''' Handler shape for TemplateList's typed events, which TemplateListDataTable raises from its
    ''' row change overrides right after DataTable's own events.
    ''' </summary>
    Public Delegate Sub TemplateListRowChangeEventHandler(ByVal sender As Object, ByVal e As TemplateListRowChangeEvent)

    ''' <summary>
    ''' Event args for PullDownLists row events. A row and its action are fixed when the args are
    ''' built and cannot be changed afterwards.
    ''' </summary>
    Public Class PullDownListsRowChangeEvent
        Inherits EventArgs

        Public Sub New(ByVal row As PullDownListsRow, ByVal action As DataRowAction)
            ' Read-only auto-properties can only be assigned in the constructor. A handler
            ' therefore cannot swap the row or action that later handlers of the same event see.
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PullDownListsRow
        Public ReadOnly Property Action() As DataRowAction
    End Class

    ''' <summary>
    ''' Event args for TemplateList row events. Each raise in TemplateListDataTable builds a fresh
    ''' instance that wraps the DataRowChangeEventArgs row, cast to TemplateListRow, and its action.
    ''' </summary>
    Public Class TemplateListRowChangeEvent
        Inherits EventArgs

        Public Sub New(ByVal row As TemplateListRow, ByVal action As DataRowAction)
            ' Assigned once here, like PullDownListsRowChangeEvent, so every handler of one raise
            ' sees the same row and action.
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As TemplateListRow
        Public ReadOnly Property Action() As DataRowAction
    End Class

    Partial Public Class PullDownListsDataTable

        ''' <summary>
        ''' Typed counterparts of DataTable's RowChanging, RowChanged, RowDeleting and RowDeleted.
        ''' They let handlers receive a PullDownListsRow rather than a plain DataRow.
        ''' </summary>
        Public Event PullDownListsRowChanging As PullDownListsRowChangeEventHandler
        Public Event PullDownListsRowChanged As PullDownListsRowChangeEventHandler
        Public Event PullDownListsRowDeleting As PullDownListsRowChangeEventHandler
        Public Event PullDownListsRowDeleted As PullDownListsRowChangeEventHandler

        ''' <summary>
        ''' Setting TableName first is what lets Update300Dataset.PullDownLists find this table.
        ''' InitClass runs between BeginInit and EndInit, so column and key setup completes as one
        ''' initialization before the table is used.
        ''' </summary>
        Public Sub New()
            Me.TableName = "PullDownLists"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted that AcceptChanges has not yet
        ''' removed. It can therefore be larger than the number of live rows. For example, 10 rows
        ''' with one deleted still gives 10.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based: any index outside 0 to Count - 1 throws IndexOutOfRangeException. Deleted
        ''' rows keep their slots, so an index can land on a row whose current values can no longer
        ''' be read.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PullDownListsRow
            Get
                Return CType(Me.Rows(index), PullDownListsRow)
            End Get
        End Property

        ''' <summary>
        ''' Lets For Each walk the table itself. It yields the same objects as Rows, in the same
        ''' order and with deleted rows included, but typed only as Object, so loop code must cast
        ''' to PullDownListsRow.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' The row must be detached and created by this table's NewRow. Rows.Add throws
        ''' ArgumentException for a row that already belongs to a table, and ConstraintException if
        ''' the row breaks a key or uniqueness rule.
        ''' </summary>
        Public Overloads Sub AddPullDownListsRow(ByVal row As PullDownListsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Find throws MissingPrimaryKeyException when the table has no PrimaryKey. The
        ''' one-element array fits only a one-column key. The result is Nothing when no row matches:
        ''' FindByID(7) returns the row whose key value is 7, or Nothing.
        ''' </summary>
        Public Function FindByID(ByVal ID As Integer) As PullDownListsRow
            Return CType(Me.Rows.Find(New Object() {ID}), PullDownListsRow)
        End Function

        ''' <summary>
        ''' One field per PullDownLists column. The Friend accessors below hand these DataColumn
        ''' objects to row code such as the IsXNull checks, which index a row by column object
        ''' rather than by name and so skip a name lookup on each read.
        ''' </summary>
        Private columnID As DataColumn
        Private columnWork_Code As DataColumn
        Private columnWork_Code_Description As DataColumn
        Private columnDocument_Location As DataColumn
        Private columnType_of_Survey As DataColumn
        Private columnJob_Instructions As DataColumn
        Private columnType_of_Work As DataColumn
        Private columnCredit_Card_Type As DataColumn
        Private columnTownship As DataColumn
        Private column_Wetlands_ As DataColumn
        Private column_Trees_ As DataColumn
        Private column_Slope_ As DataColumn
        Private column_Improvements_ As DataColumn
        Private column_Brush_ As DataColumn
        Private column_Access_ As DataColumn
        Private columnSection As DataColumn
        Private columnRange As DataColumn
        Private columnQuarters As DataColumn
        Private columnPriority As DataColumn
        Private columnPayment_Plan As DataColumn
        Private columnPayment_Method As DataColumn
        Private columnCurrent_Status As DataColumn
        Private column_Numbers_0_20 As DataColumn
        Private columnEmployee_Hidden_Category As DataColumn
        Private columnCounty As DataColumn
        Private columnCommunications_Type As DataColumn
        Private columnBilling_Types As DataColumn
        Private columnBilling_Status As DataColumn
        Private columnArea As DataColumn
        Private columnAreaCode As DataColumn
        Private columnLot_Size As DataColumn
        Private columnJurisdiction As DataColumn
        Private columnContact_Title As DataColumn
        Private column_Is_this_a_Type_of_Survey_ As DataColumn
        Private column_Is_this_a_Document_ As DataColumn
        Private column_ROS_ As DataColumn
        Private column_OFFICE_ As DataColumn
        Private column_FIELD_ As DataColumn
        Private columnTimeOfDay As DataColumn
        Private columnBase_Survey_Cost As DataColumn
        Private columnWetlandsValue As DataColumn
        Private columnTreesValue As DataColumn
        Private columnSlopeValue As DataColumn
        Private columnImprovementsValue As DataColumn
        Private columnBrushValue As DataColumn
        Private columnAccessValue As DataColumn
        Private columnCityDistance As DataColumn
        Private columnBaseFieldHours As DataColumn
        Private columnBaseOfficeHours As DataColumn
        Private columnExpense_Type As DataColumn
        Private columnEmployeeBillingRate As DataColumn
        Private columnEmployeeBillingDescription As DataColumn
        Private columnTypeOfDocument As DataColumn
        ''' <summary>
        ''' The numbered fields are not a contiguous run: after 16 the names jump to 21, 22, 41, 42
        ''' and 51 to 53. Code that builds these names from a counter will not find a field for
        ''' every number.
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
        Private column_21 As DataColumn
        Private column_22 As DataColumn
        Private column_41 As DataColumn
        Private column_42 As DataColumn
        Private column_51 As DataColumn
        Private column_52 As DataColumn
        Private column_53 As DataColumn
        Private columnTabs As DataColumn
        Private columnTabsA As DataColumn
        Private columnTabsB As DataColumn
        Private columnBilling_Cycle As DataColumn
        Private columnSite_Grid As DataColumn
        Private columnCustom_1 As DataColumn
        Private columnCustom_2 As DataColumn
        Private columnCustom_3 As DataColumn
        Private columnCustom_4 As DataColumn
        Private columnCustom_5 As DataColumn
        Private columnCustom_6 As DataColumn
        Private columnCustom_7 As DataColumn
        Private columnCustom_8 As DataColumn
        Private columnGridZone As DataColumn
        Private columnReport_Category As DataColumn
        Private columnPaper_Size As DataColumn
        Private columnHeight As DataColumn
        Private columnWidth As DataColumn
        Private columnOrientation As DataColumn
        Private columnPeople_in_Crew As DataColumn
        Private columnAutoInsertCode As DataColumn
        Private columnItemizeForExport As DataColumn
        Private columnHorizontalDatum As DataColumn
        Private columnVerticalDatum As DataColumn
        Private columnHorizontalMethod As DataColumn
        Private columnVerticalMethod As DataColumn
        ''' <summary>
        ''' Friend, so only code in this assembly can reach the raw column objects. A DataColumn
        ''' belongs to one table, so indexing a row of another table with it throws
        ''' ArgumentException, even when the names match, as Lot_Size and Current_Status do in
        ''' tblProjects.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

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

        ''' <summary>
        ''' Returns the stored column object. Like every accessor here, it gives Nothing if the
        ''' field was never assigned, and indexing a row with Nothing fails.
        ''' </summary>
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

        ''' <summary>
        ''' Separate from tblProjects.Lot_SizeColumn. The two objects cannot stand in for each
        ''' other, even though the names match.
        ''' </summary>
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
        ''' The Value columns from TreesValue to AccessValue are the ones PullDownListsRow checks
        ''' for DBNull below. Any reader of them should take those checks into account before
        ''' converting.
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

        Friend ReadOnly Property TabsColumn() As DataColumn
            Get
                Return Me.columnTabs
            End Get
        End Property

        Friend ReadOnly Property TabsAColumn() As DataColumn
            Get
                Return Me.columnTabsA
            End Get
        End Property

        Friend ReadOnly Property TabsBColumn() As DataColumn
            Get
                Return Me.columnTabsB
            End Get
        End Property

        Friend ReadOnly Property Billing_CycleColumn() As DataColumn
            Get
                Return Me.columnBilling_Cycle
            End Get
        End Property

        Friend ReadOnly Property Site_GridColumn() As DataColumn
            Get
                Return Me.columnSite_Grid
            End Get
        End Property

        ''' <summary>
        ''' Custom_1 through Custom_8 each have a matching IsCustom_nNull check in PullDownListsRow.
        ''' These columns can hold DBNull, so readers must test before converting.
        ''' </summary>
        Friend ReadOnly Property Custom_1Column() As DataColumn
            Get
                Return Me.columnCustom_1
            End Get
        End Property

        Friend ReadOnly Property Custom_2Column() As DataColumn
            Get
                Return Me.columnCustom_2
            End Get
        End Property

        Friend ReadOnly Property Custom_3Column() As DataColumn
            Get
                Return Me.columnCustom_3
            End Get
        End Property

        Friend ReadOnly Property Custom_4Column() As DataColumn
            Get
                Return Me.columnCustom_4
            End Get
        End Property

        Friend ReadOnly Property Custom_5Column() As DataColumn
            Get
                Return Me.columnCustom_5
            End Get
        End Property

        Friend ReadOnly Property Custom_6Column() As DataColumn
            Get
                Return Me.columnCustom_6
            End Get
        End Property

        Friend ReadOnly Property Custom_7Column() As DataColumn
            Get
                Return Me.columnCustom_7
            End Get
        End Property

        Friend ReadOnly Property Custom_8Column() As DataColumn
            Get
                Return Me.columnCustom_8
            End Get
        End Property

        Friend ReadOnly Property GridZoneColumn() As DataColumn
            Get
                Return Me.columnGridZone
            End Get
        End Property

        Friend ReadOnly Property Report_CategoryColumn() As DataColumn
            Get
                Return Me.columnReport_Category
            End Get
        End Property

        Friend ReadOnly Property Paper_SizeColumn() As DataColumn
            Get
                Return Me.columnPaper_Size
            End Get
        End Property

        Friend ReadOnly Property HeightColumn() As DataColumn
            Get
                Return Me.columnHeight
            End Get
        End Property

        Friend ReadOnly Property WidthColumn() As DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property

        Friend ReadOnly Property OrientationColumn() As DataColumn
            Get
                Return Me.columnOrientation
            End Get
        End Property

        Friend ReadOnly Property People_in_CrewColumn() As DataColumn
            Get
                Return Me.columnPeople_in_Crew
            End Get
        End Property

        Friend ReadOnly Property AutoInsertCodeColumn() As DataColumn
            Get
                Return Me.columnAutoInsertCode
            End Get
        End Property

        Friend ReadOnly Property ItemizeForExportColumn() As DataColumn
            Get
                Return Me.columnItemizeForExport
            End Get
        End Property

        Friend ReadOnly Property HorizontalDatumColumn() As DataColumn
            Get
                Return Me.columnHorizontalDatum
            End Get
        End Property

        Friend ReadOnly Property VerticalDatumColumn() As DataColumn
            Get
                Return Me.columnVerticalDatum
            End Get
        End Property

        Friend ReadOnly Property HorizontalMethodColumn() As DataColumn
            Get
                Return Me.columnHorizontalMethod
            End Get
        End Property

        Friend ReadOnly Property VerticalMethodColumn() As DataColumn
            Get
                Return Me.columnVerticalMethod
            End Get
        End Property

    End Class

    Partial Public Class PullDownListsRow

        ''' <summary>
        ''' True when this row stores DBNull in TreesValue. Test it before converting the value to a
        ''' number, because converting DBNull to a numeric type throws InvalidCastException.
        ''' </summary>
        Public Function IsTreesValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TreesValueColumn)
        End Function

        ''' <summary>
        ''' Same guard for SlopeValue. The answer comes from the row's current value, so a change
        ''' made in a handler updates it at once.
        ''' </summary>
        Public Function IsSlopeValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.SlopeValueColumn)
        End Function

        ''' <summary>
        ''' Same DBNull guard for ImprovementsValue.
        ''' </summary>
        Public Function IsImprovementsValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.ImprovementsValueColumn)
        End Function

        ''' <summary>
        ''' Same DBNull guard for BrushValue.
        ''' </summary>
        Public Function IsBrushValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.BrushValueColumn)
        End Function

        ''' <summary>
        ''' Same DBNull guard for AccessValue.
        ''' </summary>
        Public Function IsAccessValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AccessValueColumn)
        End Function

        ''' <summary>
        ''' True when Custom_1 holds DBNull. The eight Custom checks all go through the same table
        ''' accessors, so each one reads the column object of the table that owns this row.
        ''' </summary>
        Public Function IsCustom_1Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_1Column)
        End Function

        Public Function IsCustom_2Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_2Column)
        End Function

        Public Function IsCustom_3Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_3Column)
        End Function

        Public Function IsCustom_4Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_4Column)
        End Function

        ''' <summary>
        ''' Same DBNull guard for Custom_5. Custom_6 to Custom_8 below follow the same pattern.
        ''' </summary>
        Public Function IsCustom_5Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_5Column)
        End Function

        Public Function IsCustom_6Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_6Column)
        End Function

        Public Function IsCustom_7Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_7Column)
        End Function

        Public Function IsCustom_8Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_8Column)
        End Function

    End Class

    Partial Public Class tblProjectsDataTable

        ''' <summary>
        ''' Same order as the other typed tables: name first so the dataset's tblProjects property
        ''' can find it, then InitClass between BeginInit and EndInit.
        ''' </summary>
        Public Sub New()
            Me.TableName = "tblProjects"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Like PullDownLists.Count, this includes rows marked Deleted until AcceptChanges removes
        ''' them.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' From here on, each accessor returns the stored DataColumn for one tblProjects column, or
        ''' Nothing if that field is unassigned. They let assembly code read or write tblProjects
        ''' rows by column object.
        ''' </summary>
        Friend ReadOnly Property ProjectIDColumn() As DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property

        Friend ReadOnly Property Project_NameColumn() As DataColumn
            Get
                Return Me.columnProject_Name
            End Get
        End Property

        Friend ReadOnly Property Project_ReferanceColumn() As DataColumn
            Get
                Return Me.columnProject_Referance
            End Get
        End Property

        Friend ReadOnly Property _Contract_Column() As DataColumn
            Get
                Return Me.column_Contract_
            End Get
        End Property

        Friend ReadOnly Property _PO_Column() As DataColumn
            Get
                Return Me.column_PO_
            End Get
        End Property

        Friend ReadOnly Property _Geo_Column() As DataColumn
            Get
                Return Me.column_Geo_
            End Get
        End Property

        Friend ReadOnly Property Assessed_ValueColumn() As DataColumn
            Get
                Return Me.columnAssessed_Value
            End Get
        End Property

        ''' <summary>
        ''' A tblProjects column distinct from PullDownLists' Lot_Size column. Only this object can
        ''' index a tblProjects row.
        ''' </summary>
        Friend ReadOnly Property Lot_SizeColumn() As DataColumn
            Get
                Return Me.columnLot_Size
            End Get
        End Property

        Friend ReadOnly Property Lot_Size_TypeColumn() As DataColumn
            Get
                Return Me.columnLot_Size_Type
            End Get
        End Property

        Friend ReadOnly Property Business_NameColumn() As DataColumn
            Get
                Return Me.columnBusiness_Name
            End Get
        End Property

        Friend ReadOnly Property Business_TypeColumn() As DataColumn
            Get
                Return Me.columnBusiness_Type
            End Get
        End Property

        Friend ReadOnly Property TitleColumn() As DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        Friend ReadOnly Property Initial_Contact_NameColumn() As DataColumn
            Get
                Return Me.columnInitial_Contact_Name
            End Get
        End Property

        Friend ReadOnly Property Initial_Contact_DateColumn() As DataColumn
            Get
                Return Me.columnInitial_Contact_Date
            End Get
        End Property

        Friend ReadOnly Property Go_DateColumn() As DataColumn
            Get
                Return Me.columnGo_Date
            End Get
        End Property

        Friend ReadOnly Property Scheduled_DateColumn() As DataColumn
            Get
                Return Me.columnScheduled_Date
            End Get
        End Property

        Friend ReadOnly Property Office_Due_DateColumn() As DataColumn
            Get
                Return Me.columnOffice_Due_Date
            End Get
        End Property

        Friend ReadOnly Property Required_Due_DateColumn() As DataColumn
            Get
                Return Me.columnRequired_Due_Date
            End Get
        End Property

        ''' <summary>
        ''' The same name exists in PullDownLists, but this object belongs to tblProjects alone.
        ''' </summary>
        Friend ReadOnly Property Current_StatusColumn() As DataColumn
            Get
                Return Me.columnCurrent_Status
            End Get
        End Property

        Friend ReadOnly Property Status_NotesColumn() As DataColumn
            Get
                Return Me.columnStatus_Notes
            End Get
        End Property

        Friend ReadOnly Property Projected_Field_ManhoursColumn() As DataColumn
            Get
                Return Me.columnProjected_Field_Manhours
            End Get
        End Property

        Friend ReadOnly Property Projected_Office_ManhoursColumn() As DataColumn
            Get
                Return Me.columnProjected_Office_Manhours
            End Get
        End Property

        Friend ReadOnly Property Total_Field_Crew_Hours_BilledColumn() As DataColumn
            Get
                Return Me.columnTotal_Field_Crew_Hours_Billed
            End Get
        End Property

        Friend ReadOnly Property Total_Office_Manhours_BilledColumn() As DataColumn
            Get
                Return Me.columnTotal_Office_Manhours_Billed
            End Get
        End Property

        Friend ReadOnly Property Job_DescriptionColumn() As DataColumn
            Get
                Return Me.columnJob_Description
            End Get
        End Property

        Friend ReadOnly Property EstimateColumn() As DataColumn
            Get
                Return Me.columnEstimate
            End Get
        End Property

        Friend ReadOnly Property PriceColumn() As DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property

        Friend ReadOnly Property Billing_StatusColumn() As DataColumn
            Get
                Return Me.columnBilling_Status
            End Get
        End Property

        Friend ReadOnly Property Project_ManagerIDColumn() As DataColumn
            Get
                Return Me.columnProject_ManagerID
            End Get
        End Property

        Friend ReadOnly Property Party_ChiefIDColumn() As DataColumn
            Get
                Return Me.columnParty_ChiefID
            End Get
        End Property

        Friend ReadOnly Property Survey_TypeColumn() As DataColumn
            Get
                Return Me.columnSurvey_Type
            End Get
        End Property

        Friend ReadOnly Property _Schedule_Office_Column() As DataColumn
            Get
                Return Me.column_Schedule_Office_
            End Get
        End Property

        Friend ReadOnly Property Line_Stake_DetailsColumn() As DataColumn
            Get
                Return Me.columnLine_Stake_Details
            End Get
        End Property

        ''' <summary>
        ''' The name is used exactly as the column field is named. Code built on column names must
        ''' spell it the same way, underscores included.
        ''' </summary>
        Friend ReadOnly Property ___of_Line_StakesColumn() As DataColumn
            Get
                Return Me.column___of_Line_Stakes
            End Get
        End Property

        Friend ReadOnly Property Corner_Stake_DetailsColumn() As DataColumn
            Get
                Return Me.columnCorner_Stake_Details
            End Get
        End Property

        Friend ReadOnly Property ___of_Stake_CornersColumn() As DataColumn
            Get
                Return Me.column___of_Stake_Corners
            End Get
        End Property

        Friend ReadOnly Property Includes_Record_of_SurveyColumn() As DataColumn
            Get
                Return Me.columnIncludes_Record_of_Survey
            End Get
        End Property

        Friend ReadOnly Property Record_of_Survey_CompleteColumn() As DataColumn
            Get
                Return Me.columnRecord_of_Survey_Complete
            End Get
        End Property

        Friend ReadOnly Property Requires_Field_WorkColumn() As DataColumn
            Get
                Return Me.columnRequires_Field_Work
            End Get
        End Property

        Friend ReadOnly Property Field_Work_CompleteColumn() As DataColumn
            Get
                Return Me.columnField_Work_Complete
            End Get
        End Property

        Friend ReadOnly Property Requires_Office_WorkColumn() As DataColumn
            Get
                Return Me.columnRequires_Office_Work
            End Get
        End Property

        Friend ReadOnly Property Office_Work_CompleteColumn() As DataColumn
            Get
                Return Me.columnOffice_Work_Complete
            End Get
        End Property

        Friend ReadOnly Property Legal_DescriptionColumn() As DataColumn
            Get
                Return Me.columnLegal_Description
            End Get
        End Property

        Friend ReadOnly Property _Legal_Received_Column() As DataColumn
            Get
                Return Me.column_Legal_Received_
            End Get
        End Property

        Friend ReadOnly Property Percent_CompleteColumn() As DataColumn
            Get
                Return Me.columnPercent_Complete
            End Get
        End Property

        Friend ReadOnly Property PriorityColumn() As DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property

        Friend ReadOnly Property Job_NotesColumn() As DataColumn
            Get
                Return Me.columnJob_Notes
            End Get
        End Property

        Friend ReadOnly Property Call_Back_DateColumn() As DataColumn
            Get
                Return Me.columnCall_Back_Date
            End Get
        End Property

        Friend ReadOnly Property Site_AddressColumn() As DataColumn
            Get
                Return Me.columnSite_Address
            End Get
        End Property

        Friend ReadOnly Property Site_CityColumn() As DataColumn
            Get
                Return Me.columnSite_City
            End Get
        End Property

        Friend ReadOnly Property Site_CountyColumn() As DataColumn
            Get
                Return Me.columnSite_County
            End Get
        End Property

        Friend ReadOnly Property Site_StateColumn() As DataColumn
            Get
                Return Me.columnSite_State
            End Get
        End Property

        Friend ReadOnly Property Site_ZipColumn() As DataColumn
            Get
                Return Me.columnSite_Zip
            End Get
        End Property

        Friend ReadOnly Property Site_AreaColumn() As DataColumn
            Get
                Return Me.columnSite_Area
            End Get
        End Property

        Friend ReadOnly Property Site_Thomas_GuideColumn() As DataColumn
            Get
                Return Me.columnSite_Thomas_Guide
            End Get
        End Property

        Friend ReadOnly Property Site_Cross_ReferenceColumn() As DataColumn
            Get
                Return Me.columnSite_Cross_Reference
            End Get
        End Property

        Friend ReadOnly Property Site_Plat_NameColumn() As DataColumn
            Get
                Return Me.columnSite_Plat_Name
            End Get
        End Property

        Friend ReadOnly Property _Site_Lot__Column() As DataColumn
            Get
                Return Me.column_Site_Lot__
            End Get
        End Property

        Friend ReadOnly Property _Site_Block__Column() As DataColumn
            Get
                Return Me.column_Site_Block__
            End Get
        End Property

        Friend ReadOnly Property Site_VolumeColumn() As DataColumn
            Get
                Return Me.columnSite_Volume
            End Get
        End Property

        Friend ReadOnly Property Site_PageColumn() As DataColumn
            Get
                Return Me.columnSite_Page
            End Get
        End Property

        Friend ReadOnly Property _Site_1st_1_4Column() As DataColumn
            Get
                Return Me.column_Site_1st_1_4
            End Get
        End Property

        Friend ReadOnly Property _Site_2nd_1_4Column() As DataColumn
            Get
                Return Me.column_Site_2nd_1_4
            End Get
        End Property

        Friend ReadOnly Property Site_SectionColumn() As DataColumn
            Get
                Return Me.columnSite_Section
            End Get
        End Property

        Friend ReadOnly Property Site_TownshipColumn() As DataColumn
            Get
                Return Me.columnSite_Township
            End Get
        End Property

        Friend ReadOnly Property Site_RangeColumn() As DataColumn
            Get
                Return Me.columnSite_Range
            End Get
        End Property

        Friend ReadOnly Property _Site_1st_1_4_2Column() As DataColumn
            Get
                Return Me.column_Site_1st_1_4_2
            End Get
        End Property

        Friend ReadOnly Property _Site_2nd_1_4_2Column() As DataColumn
            Get
                Return Me.column_Site_2nd_1_4_2
            End Get
        End Property

        Friend ReadOnly Property Site_Section_2Column() As DataColumn
            Get
                Return Me.columnSite_Section_2
            End Get
        End Property

        Friend ReadOnly Property Site_Township_2Column() As DataColumn
            Get
                Return Me.columnSite_Township_2
            End Get
        End Property

        Friend ReadOnly Property Site_Range_2Column() As DataColumn
            Get
                Return Me.columnSite_Range_2
            End Get
        End Property

        Friend ReadOnly Property _Site_Tax__Column() As DataColumn
            Get
                Return Me.column_Site_Tax__
            End Get
        End Property

        Friend ReadOnly Property Site_Legal_DescriptionColumn() As DataColumn
            Get
                Return Me.columnSite_Legal_Description
            End Get
        End Property

        Friend ReadOnly Property _Site_Brush_Column() As DataColumn
            Get
                Return Me.column_Site_Brush_
            End Get
        End Property

        Friend ReadOnly Property _Site_Trees_Column() As DataColumn
            Get
                Return Me.column_Site_Trees_
            End Get
        End Property

        Friend ReadOnly Property _Site_Slope_Column() As DataColumn
            Get
                Return Me.column_Site_Slope_
            End Get
        End Property

        Friend ReadOnly Property _Site_Wetlands_Column() As DataColumn
            Get
                Return Me.column_Site_Wetlands_
            End Get
        End Property

        ''' <summary>
        ''' The _Site_ columns here and the site condition tables both describe site data, but no
        ''' relation between them is declared in this set.
        ''' </summary>
        Friend ReadOnly Property _Site_Access_Column() As DataColumn
            Get
                Return Me.column_Site_Access_
            End Get
        End Property

        Friend ReadOnly Property _Site_Improvements_Column() As DataColumn
            Get
                Return Me.column_Site_Improvements_
            End Get
        End Property

        Friend ReadOnly Property Site_Special_ConditionsColumn() As DataColumn
            Get
                Return Me.columnSite_Special_Conditions
            End Get
        End Property

        Friend ReadOnly Property _Site_Disputes_Encroachments_Column() As DataColumn
            Get
                Return Me.column_Site_Disputes_Encroachments_
            End Get
        End Property

        Friend ReadOnly Property Reason_for_SurveyColumn() As DataColumn
            Get
                Return Me.columnReason_for_Survey
            End Get
        End Property

        Friend ReadOnly Property Info_NotesColumn() As DataColumn
            Get
                Return Me.columnInfo_Notes
            End Get
        End Property

        Friend ReadOnly Property _Hourly_Billing_Column() As DataColumn
            Get
                Return Me.column_Hourly_Billing_
            End Get
        End Property

        Friend ReadOnly Property Payment_PlanColumn() As DataColumn
            Get
                Return Me.columnPayment_Plan
            End Get
        End Property

        Friend ReadOnly Property AuthorizationColumn() As DataColumn
            Get
                Return Me.columnAuthorization
            End Get
        End Property

        Friend ReadOnly Property Authorization_DateColumn() As DataColumn
            Get
                Return Me.columnAuthorization_Date
            End Get
        End Property

        Friend ReadOnly Property _Can_Client_Send_Deed_Column() As DataColumn
            Get
                Return Me.column_Can_Client_Send_Deed_
            End Get
        End Property

        Friend ReadOnly Property _Told_of__50_Cancellation_Fee_Column() As DataColumn
            Get
                Return Me.column_Told_of__50_Cancellation_Fee_
            End Get
        End Property

        Friend ReadOnly Property Payment_NotesColumn() As DataColumn
            Get
                Return Me.columnPayment_Notes
            End Get
        End Property

        Friend ReadOnly Property Property_OwnerColumn() As DataColumn
            Get
                Return Me.columnProperty_Owner
            End Get
        End Property

        Friend ReadOnly Property JurisdictionColumn() As DataColumn
            Get
                Return Me.columnJurisdiction
            End Get
        End Property

        Friend ReadOnly Property Not_to_ExceedColumn() As DataColumn
            Get
                Return Me.columnNot_to_Exceed
            End Get
        End Property

        Friend ReadOnly Property Hourly_DepositColumn() As DataColumn
            Get
                Return Me.columnHourly_Deposit
            End Get
        End Property

        Friend ReadOnly Property contact1Column() As DataColumn
            Get
                Return Me.columncontact1
            End Get
        End Property

        Friend ReadOnly Property FieldCrewInstructionsColumn() As DataColumn
            Get
                Return Me.columnFieldCrewInstructions
            End Get
        End Property

        Friend ReadOnly Property SpecificJobInstructionsColumn() As DataColumn
            Get
                Return Me.columnSpecificJobInstructions
            End Get
        End Property

        Friend ReadOnly Property __ofLotsColumn() As DataColumn
            Get
                Return Me.column__ofLots
            End Get
        End Property

        Friend ReadOnly Property _DepositPaid_Column() As DataColumn
            Get
                Return Me.column_DepositPaid_
            End Get
        End Property

        Friend ReadOnly Property _ContractSigned_Column() As DataColumn
            Get
                Return Me.column_ContractSigned_
            End Get
        End Property

        Friend ReadOnly Property _Tentative_Column() As DataColumn
            Get
                Return Me.column_Tentative_
            End Get
        End Property

        Friend ReadOnly Property _PickupContract_Column() As DataColumn
            Get
                Return Me.column_PickupContract_
            End Get
        End Property

        Friend ReadOnly Property _PickupDeposit_Column() As DataColumn
            Get
                Return Me.column_PickupDeposit_
            End Get
        End Property

        Friend ReadOnly Property _CanNotMove_Column() As DataColumn
            Get
                Return Me.column_CanNotMove_
            End Get
        End Property

        Friend ReadOnly Property ScheduleNotesColumn() As DataColumn
            Get
                Return Me.columnScheduleNotes
            End Get
        End Property

        Friend ReadOnly Property FlagForNotesColumn() As DataColumn
            Get
                Return Me.columnFlagForNotes
            End Get
        End Property

        Friend ReadOnly Property CallClientColumn() As DataColumn
            Get
                Return Me.columnCallClient
            End Get
        End Property

        Friend ReadOnly Property CallClient2Column() As DataColumn
            Get
                Return Me.columnCallClient2
            End Get
        End Property

        Friend ReadOnly Property PickupLegalColumn() As DataColumn
            Get
                Return Me.columnPickupLegal
            End Get
        End Property

        Friend ReadOnly Property _PaymentArrangements_Column() As DataColumn
            Get
                Return Me.column_PaymentArrangements_
            End Get
        End Property

        Friend ReadOnly Property _ContractArrangements_Column() As DataColumn
            Get
                Return Me.column_ContractArrangements_
            End Get
        End Property

        Friend ReadOnly Property Field0CheckColumn() As DataColumn
            Get
                Return Me.columnField0Check
            End Get
        End Property

        Friend ReadOnly Property Field1Column() As DataColumn
            Get
                Return Me.columnField1
            End Get
        End Property

        Friend ReadOnly Property Field1CheckColumn() As DataColumn
            Get
                Return Me.columnField1Check
            End Get
        End Property

        Friend ReadOnly Property Field2Column() As DataColumn
            Get
                Return Me.columnField2
            End Get
        End Property

        Friend ReadOnly Property Field2CheckColumn() As DataColumn
            Get
                Return Me.columnField2Check
            End Get
        End Property

        Friend ReadOnly Property Field3Column() As DataColumn
            Get
                Return Me.columnField3
            End Get
        End Property

        Friend ReadOnly Property Field3CheckColumn() As DataColumn
            Get
                Return Me.columnField3Check
            End Get
        End Property

        Friend ReadOnly Property Field4Column() As DataColumn
            Get
                Return Me.columnField4
            End Get
        End Property

        Friend ReadOnly Property Field4CheckColumn() As DataColumn
            Get
                Return Me.columnField4Check
            End Get
        End Property

        Friend ReadOnly Property _JobSetup_Column() As DataColumn
            Get
                Return Me.column_JobSetup_
            End Get
        End Property

        Friend ReadOnly Property _GaveROSRequirements_Column() As DataColumn
            Get
                Return Me.column_GaveROSRequirements_
            End Get
        End Property

        Friend ReadOnly Property ROSTypeColumn() As DataColumn
            Get
                Return Me.columnROSType
            End Get
        End Property

        Friend ReadOnly Property Date_SentColumn() As DataColumn
            Get
                Return Me.columnDate_Sent
            End Get
        End Property

        Friend ReadOnly Property Date_ReceivedColumn() As DataColumn
            Get
                Return Me.columnDate_Received
            End Get
        End Property

        Friend ReadOnly Property ROS_PaidColumn() As DataColumn
            Get
                Return Me.columnROS_Paid
            End Get
        End Property

        Friend ReadOnly Property CommentsColumn() As DataColumn
            Get
                Return Me.columnComments
            End Get
        End Property

        Friend ReadOnly Property Sent_BackColumn() As DataColumn
            Get
                Return Me.columnSent_Back
            End Get
        End Property

        Friend ReadOnly Property Received_BackColumn() As DataColumn
            Get
                Return Me.columnReceived_Back
            End Get
        End Property

        Friend ReadOnly Property Paid_BarryColumn() As DataColumn
            Get
                Return Me.columnPaid_Barry
            End Get
        End Property

        Friend ReadOnly Property ROSCostColumn() As DataColumn
            Get
                Return Me.columnROSCost
            End Get
        End Property

        Friend ReadOnly Property _NotesAddressed_Column() As DataColumn
            Get
                Return Me.column_NotesAddressed_
            End Get
        End Property

        ''' <summary>
        ''' tblProjects has its own _1 to _4 and _11 columns, separate from the same-named columns
        ''' of PullDownLists.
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

        Friend ReadOnly Property _11Column() As DataColumn
            Get
                Return Me.column_11
            End Get
        End Property

    End Class

    Partial Public Class TemplateListDataTable

        ''' <summary>
        ''' Raised by the overrides below, each after DataTable's own event of the same kind.
        ''' TemplateListRowChanging is raised the same way from OnRowChanging.
        ''' </summary>
        Public Event TemplateListRowChanged As TemplateListRowChangeEventHandler
        Public Event TemplateListRowDeleting As TemplateListRowChangeEventHandler
        Public Event TemplateListRowDeleted As TemplateListRowChangeEventHandler

        ''' <summary>
        ''' Setting the name before InitClass lets the dataset's TemplateList property find this
        ''' table. InitClass runs inside BeginInit and EndInit so its columns and key are set up as
        ''' one initialization.
        ''' </summary>
        Public Sub New()
            Me.TableName = "TemplateList"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Includes rows marked Deleted until AcceptChanges removes them.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Zero-based, and out-of-range indexes throw IndexOutOfRangeException. The cast always
        ''' holds, because NewRowFromBuilder makes every row in this table a TemplateListRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As TemplateListRow
            Get
                Return CType(Me.Rows(index), TemplateListRow)
            End Get
        End Property

        ''' <summary>
        ''' For Each over the table yields the rows in Rows order, deleted ones included, typed as
        ''' Object.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        ''' <summary>
        ''' Takes a detached row from NewTemplateListRow. A row missing a Filename or repeating one
        ''' already in the table is refused, because Filename is the key.
        ''' </summary>
        Public Overloads Sub AddTemplateListRow(ByVal row As TemplateListRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates the four columns in the order ID, Type, Filename, Description. This order is
        ''' also the order of each row's ItemArray. None of them gets a default value, so a new row
        ''' holds DBNull in all four until they are set.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New DataColumn("ID", GetType(Integer))
            Me.Columns.Add(Me.columnID)
            Me.columnType = New DataColumn("Type", GetType(Integer))
            Me.Columns.Add(Me.columnType)
            Me.columnFilename = New DataColumn("Filename", GetType(String))
            Me.Columns.Add(Me.columnFilename)
            Me.columnDescription = New DataColumn("Description", GetType(String))
            Me.Columns.Add(Me.columnDescription)
            ' The key is Filename, not ID. Setting it makes Filename unique and not null, so two
            ' templates may share an ID or Type but never a filename. For example, adding a second
            ' "Letter.dot" throws ConstraintException, and with the default CaseSensitive of
            ' False, "letter.dot" counts as the same key.
            Me.PrimaryKey = New DataColumn() {Me.columnFilename}
        End Sub

        ''' <summary>
        ''' A single value fits the one-column Filename key. Matching follows the table's
        ''' CaseSensitive and Locale settings, and the result is Nothing when no template has that
        ''' name.
        ''' </summary>
        Public Function FindByFilename(ByVal Filename As String) As TemplateListRow
            Return CType(Me.Rows.Find(Filename), TemplateListRow)
        End Function

        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast always succeeds. The row is detached,
        ''' so Filename must be set before AddTemplateListRow; otherwise the key's not-null rule
        ''' makes Rows.Add throw NoNullAllowedException.
        ''' </summary>
        Public Function NewTemplateListRow() As TemplateListRow
            Return CType(Me.NewRow(), TemplateListRow)
        End Function

        ''' <summary>
        ''' DataTable calls this for every row it creates, including rows made while loading data.
        ''' That is why every row in this table is a TemplateListRow and why the casts in this class
        ''' hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New TemplateListRow(builder)
        End Function

        ''' <summary>
        ''' Reports the row class this table creates, matching NewRowFromBuilder, for the places
        ''' where DataTable needs the row type rather than a row instance.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TemplateListRow)
        End Function

        ''' <summary>
        ''' The base runs first, so handlers of DataTable.RowChanging see the change before typed
        ''' TemplateListRowChanging handlers do. Each raise wraps the same row and action in a new
        ''' args object.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TemplateListRowChanging(Me, New TemplateListRowChangeEvent(CType(e.Row, TemplateListRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the change is applied, so handlers read the row's new values. The base
        ''' RowChanged handlers run before typed ones.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TemplateListRowChanged(Me, New TemplateListRowChangeEvent(CType(e.Row, TemplateListRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised while the row is still readable, so typed handlers can still inspect its values
        ''' before the row is marked Deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TemplateListRowDeleting(Me, New TemplateListRowChangeEvent(CType(e.Row, TemplateListRow), e.Action))
        End Sub

        ''' <summary>
        ''' By this point the row is marked Deleted. Reading its current values through
        ''' TemplateListRow's properties throws DeletedRowInaccessibleException, so handlers can
        ''' only use the row object itself or its original version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TemplateListRowDeleted(Me, New TemplateListRowChangeEvent(CType(e.Row, TemplateListRow), e.Action))
        End Sub

        ''' <summary>
        ''' TemplateListRow's properties read and write through these column objects. They are set
        ''' once in InitClass and never replaced.
        ''' </summary>
        Friend ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Friend ReadOnly Property TypeColumn() As DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        Friend ReadOnly Property FilenameColumn() As DataColumn
            Get
                Return Me.columnFilename
            End Get
        End Property

        Friend ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Typed row for TemplateList. Each property converts the stored value to a fixed type, so a
    ''' column holding DBNull cannot be read through its property.
    ''' </summary>
    Public Class TemplateListRow
        Inherits DataRow

        ''' <summary>
        ''' Cached when the row is built, so each property reaches its column object without a name
        ''' lookup or a cast on every call.
        ''' </summary>
        Private tableTemplateList As TemplateListDataTable

        ''' <summary>
        ''' Friend, so outside code cannot build rows directly; they come from the table's
        ''' NewRowFromBuilder. The CType holds because the builder belongs to a
        ''' TemplateListDataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableTemplateList = CType(Me.Table, TemplateListDataTable)
        End Sub

        ''' <summary>
        ''' ID is not the key and has no default, so a row whose ID was never set holds DBNull, and
        ''' this getter then throws InvalidCastException. For example, a new row given only a
        ''' Filename fails on ID.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTemplateList.IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTemplateList.IDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Has the same DBNull rule as ID: read it only after it has been set.
        ''' </summary>
        Public Property Type() As Integer
            Get
                Return CType(Me(Me.tableTemplateList.TypeColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTemplateList.TypeColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Filename is the key. Setting it on an attached row to a name another row already has
        ''' throws ConstraintException, and a successful set raises the RowChanging and RowChanged
        ''' events above.
        ''' </summary>
        Public Property Filename() As String
            Get
                Return CType(Me(Me.tableTemplateList.FilenameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTemplateList.FilenameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' An unset Description holds DBNull, and CType to String then throws InvalidCastException.
        ''' Set Description to an empty string if a row should have no text.
        ''' </summary>
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableTemplateList.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableTemplateList.DescriptionColumn) = value
            End Set
        End Property

    End Class

End Class

Partial Public Class Update300Dataset

    ''' <summary>
    ''' Three columns in the order ID, Name, Description. Only ID gets True as the third argument to
    ''' Column. No PrimaryKey is set here, so no FindBy method is offered and Rows.Find would throw
    ''' MissingPrimaryKeyException.
    ''' </summary>
    Public Class tblContractTypesDataTable
        Inherits TypedDataTable(Of tblContractTypesRow)

        Public Sub New()
            ' The first argument must stay "tblContractTypes" for the dataset's tblContractTypes
            ' property to find this table.
            MyBase.New("tblContractTypes", Column("ID", GetType(Integer), True), Column("Name", GetType(String)), Column("Description", GetType(String)))
        End Sub
    End Class

    ''' <summary>
    ''' Has no typed properties. Values are read by column name or index, for example row("Name") or
    ''' row(2) for Description.
    ''' </summary>
    Public Class tblContractTypesRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, so rows are created only inside this assembly through the table's row creation
        ''' path.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
    End Class

    Public Class tblSiteCondCategoryDataTable
        Inherits TypedDataTable(Of tblSiteCondCategoryRow)

        Public Sub New()
            ' Two columns. CategoryID gets no True argument, unlike the ID columns of the other
            ' three tables, so its value comes from the caller.
            MyBase.New("tblSiteCondCategory", Column("CategoryID", GetType(Integer)), Column("Category", GetType(String)))
            ' Set after the base constructor returns, because the column exists only once the base
            ' has built it. Making CategoryID the key also makes it unique and not null.
            Me.PrimaryKey = New DataColumn() {Me.Columns("CategoryID")}
        End Sub

        ''' <summary>
        ''' A single value fits the one-column key. For example, after AddtblSiteCondCategoryRow(3,
        ''' "Slope"), FindByCategoryID(3) returns that row, and FindByCategoryID(4) returns Nothing.
        ''' </summary>
        Public Function FindByCategoryID(ByVal CategoryID As Integer) As tblSiteCondCategoryRow
            Return CType(Me.Rows.Find(CategoryID), tblSiteCondCategoryRow)
        End Function

        ''' <summary>
        ''' Arguments follow column order. A second row with an existing CategoryID breaks the key
        ''' and is refused with ConstraintException.
        ''' </summary>
        Public Function AddtblSiteCondCategoryRow(ByVal CategoryID As Integer, ByVal Category As String) As tblSiteCondCategoryRow
            Return AddTypedRow(CategoryID, Category)
        End Function
    End Class

    Public Class tblSiteCondCategoryRow
        Inherits DataRow

        ''' <summary>
        ''' Holds no fields of its own. Values are read by name, for example row("Category").
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
    End Class

    ''' <summary>
    ''' Rows are plain DataRow, so callers read values by column name, such as
    ''' CDbl(row("ConditionValue")). There is no typed row class to cast to.
    ''' </summary>
    Public Class tblSiteCondValuesDataTable
        Inherits TypedDataTable(Of DataRow)

        Public Sub New()
            ' CondValueID gets True, as the ID columns of tblContractTypes and tblSiteConditions
            ' do. CategoryID holds a tblSiteCondCategory key value, matched only by value.
            MyBase.New("tblSiteCondValues", Column("CondValueID", GetType(Integer), True), Column("Condition", GetType(String)),
                       Column("ConditionValue", GetType(Double)), Column("CategoryID", GetType(Integer)))
        End Sub

        ''' <summary>
        ''' Passes Nothing in the CondValueID slot, so the caller never chooses that ID. The other
        ''' values follow column order. For example, AddtblSiteCondValuesRow("Light", 0.5, 2) gives
        ''' Condition "Light", ConditionValue 0.5 and CategoryID 2.
        ''' </summary>
        Public Function AddtblSiteCondValuesRow(ByVal Condition As String, ByVal ConditionValue As Double, ByVal CategoryID As Integer) As DataRow
            Return AddTypedRow(Nothing, Condition, ConditionValue, CategoryID)
        End Function
    End Class

    ''' <summary>
    ''' Six columns, of which tblSiteConditionsRow exposes four as typed properties. ConditionID and
    ''' ConditionCoverage are read by name through the row's indexer.
    ''' </summary>
    Public Class tblSiteConditionsDataTable
        Inherits TypedDataTable(Of tblSiteConditionsRow)

        Public Sub New()
            ' Column order is ConditionID, ProjectID, CategoryID, Condition, ConditionValue,
            ' ConditionCoverage. Only ConditionID gets True. ProjectID and CategoryID hold key
            ' values of other tables but are matched only by value.
            MyBase.New("tblSiteConditions", Column("ConditionID", GetType(Integer), True), Column("ProjectID", GetType(Integer)),
                       Column("CategoryID", GetType(Integer)), Column("Condition", GetType(String)),
                       Column("ConditionValue", GetType(Double)), Column("ConditionCoverage", GetType(Double)))
        End Sub

        ''' <summary>
        ''' Returns a detached row. Set its values and then pass it to AddtblSiteConditionsRow,
        ''' because a detached row is not in Rows and so neither counts toward Rows.Count nor shows
        ''' up in searches.
        ''' </summary>
        Public Function NewtblSiteConditionsRow() As tblSiteConditionsRow
            Return NewTypedRow()
        End Function

        ''' <summary>
        ''' Rows.Add throws ArgumentException for a row that already belongs to a table, including
        ''' one added twice. Use rows from NewtblSiteConditionsRow so they carry this table's
        ''' schema.
        ''' </summary>
        Public Sub AddtblSiteConditionsRow(ByVal row As tblSiteConditionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Public Class tblSiteConditionsRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, so rows come only from the table's row creation path, such as
        ''' NewtblSiteConditionsRow.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Reads by column name on every call. CInt throws InvalidCastException when the column
        ''' holds DBNull, so a row whose ProjectID was never set cannot be read here.
        ''' </summary>
        Public Property ProjectID() As Integer
            Get
                Return CInt(Me("ProjectID"))
            End Get
            Set(ByVal value As Integer)
                Me("ProjectID") = value
            End Set
        End Property

        ''' <summary>
        ''' Holds a tblSiteCondCategory key value. Resolve it with
        ''' tblSiteCondCategory.FindByCategoryID, which returns Nothing if no category has that ID.
        ''' </summary>
        Public Property CategoryID() As Integer
            Get
                Return CInt(Me("CategoryID"))
            End Get
            Set(ByVal value As Integer)
                Me("CategoryID") = value
            End Set
        End Property

        ''' <summary>
        ''' CStr throws InvalidCastException on DBNull, like the other getters, so set Condition
        ''' before reading it back.
        ''' </summary>
        Public Property Condition() As String
            Get
                Return CStr(Me("Condition"))
            End Get
            Set(ByVal value As String)
                Me("Condition") = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as Double, as the column type requires. CDbl throws InvalidCastException if the
        ''' value is DBNull, and the setter's value is stored as given.
        ''' </summary>
        Public Property ConditionValue() As Double
            Get
                Return CDbl(Me("ConditionValue"))
            End Get
            Set(ByVal value As Double)
                Me("ConditionValue") = value
            End Set
        End Property
    End Class

End Class
