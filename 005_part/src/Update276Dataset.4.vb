' Gives each row of the PullDownLists table a pair of members for each nullable column: a Boolean
' test that reports whether the stored value is DBNull, and a setter that writes DBNull into that
' column. Both members of every pair reach their column through the row's tablePullDownLists
' field, so they work only on a row whose table supplies those column objects. The Is...Null test
' lets a caller check a column before reading it, and the Set...Null call clears a value by
' storing DBNull. The file also declares the event argument type that pairs a PullDownListsRow
' with the DataRowAction applied to it, and the delegate signatures for row change handlers of
' this table and of tblReports.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data


Partial Public Class Update276Dataset
    Inherits DataSet

    Partial Public Class PullDownListsRow
        Inherits DataRow

        ''' <summary>
        ''' The row indexer is given the column object rather than a name string, so no lookup by
        ''' name happens. The write raises the table's ColumnChanging and ColumnChanged events.
        ''' Outside BeginEdit, it also marks an Unchanged row as Modified. If the column disallows
        ''' DBNull, DataRow throws NoNullAllowedException here instead of storing the value.
        ''' </summary>
        Public Sub SetSlopeValueNull()
            Me(Me.tablePullDownLists.SlopeValueColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DataRow.IsNull reads the row's default version, so during an edit it sees the proposed
        ''' value. For example, after BeginEdit and SetImprovementsValueNull, this returns True even
        ''' before EndEdit is called.
        ''' </summary>
        Public Function IsImprovementsValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.ImprovementsValueColumn)
        End Function

        ''' <summary>
        ''' Each Set...Null is the inverse of the Is...Null just above it. After
        ''' SetImprovementsValueNull, IsImprovementsValueNull returns True until a non-null value is
        ''' written to the same column. Within an edit opened by BeginEdit, CancelEdit restores the
        ''' earlier value.
        ''' </summary>
        Public Sub SetImprovementsValueNull()
            Me(Me.tablePullDownLists.ImprovementsValueColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBrushValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.BrushValueColumn)
        End Function

        Public Sub SetBrushValueNull()
            Me(Me.tablePullDownLists.BrushValueColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAccessValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AccessValueColumn)
        End Function

        Public Sub SetAccessValueNull()
            Me(Me.tablePullDownLists.AccessValueColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' DBNull can be stored in a column of any DataType as long as AllowDBNull is True, so this
        ''' setter does not depend on what type CityDistance holds.
        ''' </summary>
        Public Function IsCityDistanceNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.CityDistanceColumn)
        End Function

        Public Sub SetCityDistanceNull()
            Me(Me.tablePullDownLists.CityDistanceColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' BaseFieldHours and BaseOfficeHours are separate columns. Clearing one leaves the other's
        ''' value as it was, because each setter writes exactly one cell of this row.
        ''' </summary>
        Public Function IsBaseFieldHoursNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.BaseFieldHoursColumn)
        End Function

        Public Sub SetBaseFieldHoursNull()
            Me(Me.tablePullDownLists.BaseFieldHoursColumn) = System.Convert.DBNull
        End Sub

        Public Function IsBaseOfficeHoursNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.BaseOfficeHoursColumn)
        End Function

        Public Sub SetBaseOfficeHoursNull()
            Me(Me.tablePullDownLists.BaseOfficeHoursColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Member names are built from the column member name as Is&lt;name&gt;Null and
        ''' Set&lt;name&gt;Null, keeping underscores such as the one in Expense_Type, so each test
        ''' stays paired with its setter by name.
        ''' </summary>
        Public Function IsExpense_TypeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Expense_TypeColumn)
        End Function

        Public Sub SetExpense_TypeNull()
            Me(Me.tablePullDownLists.Expense_TypeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The billing rate and the billing description are independent cells. Nulling the rate
        ''' does not clear the description, so a caller that wants both empty must call both
        ''' setters.
        ''' </summary>
        Public Function IsEmployeeBillingRateNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.EmployeeBillingRateColumn)
        End Function

        Public Sub SetEmployeeBillingRateNull()
            Me(Me.tablePullDownLists.EmployeeBillingRateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEmployeeBillingDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.EmployeeBillingDescriptionColumn)
        End Function

        Public Sub SetEmployeeBillingDescriptionNull()
            Me(Me.tablePullDownLists.EmployeeBillingDescriptionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTypeOfDocumentNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TypeOfDocumentColumn)
        End Function

        Public Sub SetTypeOfDocumentNull()
            Me(Me.tablePullDownLists.TypeOfDocumentColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The numbered columns are reached through members whose names start with an underscore,
        ''' because a Visual Basic identifier cannot begin with a digit. The row members keep that
        ''' underscore, as in Is_1Null.
        ''' </summary>
        Public Function Is_1Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._1Column)
        End Function

        Public Sub Set_1Null()
            Me(Me.tablePullDownLists._1Column) = System.Convert.DBNull
        End Sub

        Public Function Is_2Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._2Column)
        End Function

        Public Sub Set_2Null()
            Me(Me.tablePullDownLists._2Column) = System.Convert.DBNull
        End Sub

        Public Function Is_3Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._3Column)
        End Function

        Public Sub Set_3Null()
            Me(Me.tablePullDownLists._3Column) = System.Convert.DBNull
        End Sub

        Public Function Is_4Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._4Column)
        End Function

        Public Sub Set_4Null()
            Me(Me.tablePullDownLists._4Column) = System.Convert.DBNull
        End Sub

        Public Function Is_5Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._5Column)
        End Function

        Public Sub Set_5Null()
            Me(Me.tablePullDownLists._5Column) = System.Convert.DBNull
        End Sub

        Public Function Is_6Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._6Column)
        End Function

        Public Sub Set_6Null()
            Me(Me.tablePullDownLists._6Column) = System.Convert.DBNull
        End Sub

        Public Function Is_7Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._7Column)
        End Function

        Public Sub Set_7Null()
            Me(Me.tablePullDownLists._7Column) = System.Convert.DBNull
        End Sub

        Public Function Is_8Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._8Column)
        End Function

        Public Sub Set_8Null()
            Me(Me.tablePullDownLists._8Column) = System.Convert.DBNull
        End Sub

        Public Function Is_9Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._9Column)
        End Function

        Public Sub Set_9Null()
            Me(Me.tablePullDownLists._9Column) = System.Convert.DBNull
        End Sub

        Public Function Is_10Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._10Column)
        End Function

        Public Sub Set_10Null()
            Me(Me.tablePullDownLists._10Column) = System.Convert.DBNull
        End Sub

        Public Function Is_11Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._11Column)
        End Function

        Public Sub Set_11Null()
            Me(Me.tablePullDownLists._11Column) = System.Convert.DBNull
        End Sub

        Public Function Is_12Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._12Column)
        End Function

        Public Sub Set_12Null()
            Me(Me.tablePullDownLists._12Column) = System.Convert.DBNull
        End Sub

        Public Function Is_13Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._13Column)
        End Function

        Public Sub Set_13Null()
            Me(Me.tablePullDownLists._13Column) = System.Convert.DBNull
        End Sub

        Public Function Is_14Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._14Column)
        End Function

        Public Sub Set_14Null()
            Me(Me.tablePullDownLists._14Column) = System.Convert.DBNull
        End Sub

        Public Function Is_15Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._15Column)
        End Function

        Public Sub Set_15Null()
            Me(Me.tablePullDownLists._15Column) = System.Convert.DBNull
        End Sub

        Public Function Is_16Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._16Column)
        End Function

        Public Sub Set_16Null()
            Me(Me.tablePullDownLists._16Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The numbered pairs continue with 21, 22, 41, 42, 51, 52 and 53. Each still targets only
        ''' its own column, so nulling _21 has no effect on _2 or _1.
        ''' </summary>
        Public Function Is_21Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._21Column)
        End Function

        Public Sub Set_21Null()
            Me(Me.tablePullDownLists._21Column) = System.Convert.DBNull
        End Sub

        Public Function Is_22Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._22Column)
        End Function

        Public Sub Set_22Null()
            Me(Me.tablePullDownLists._22Column) = System.Convert.DBNull
        End Sub

        Public Function Is_41Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._41Column)
        End Function

        Public Sub Set_41Null()
            Me(Me.tablePullDownLists._41Column) = System.Convert.DBNull
        End Sub

        Public Function Is_42Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._42Column)
        End Function

        Public Sub Set_42Null()
            Me(Me.tablePullDownLists._42Column) = System.Convert.DBNull
        End Sub

        Public Function Is_51Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._51Column)
        End Function

        Public Sub Set_51Null()
            Me(Me.tablePullDownLists._51Column) = System.Convert.DBNull
        End Sub

        Public Function Is_52Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._52Column)
        End Function

        Public Sub Set_52Null()
            Me(Me.tablePullDownLists._52Column) = System.Convert.DBNull
        End Sub

        Public Function Is_53Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._53Column)
        End Function

        Public Sub Set_53Null()
            Me(Me.tablePullDownLists._53Column) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Tabs, TabsA and TabsB each have their own column member. IsTabsNull says nothing about
        ''' the other two, so clearing all three takes three setter calls.
        ''' </summary>
        Public Function IsTabsNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TabsColumn)
        End Function

        Public Sub SetTabsNull()
            Me(Me.tablePullDownLists.TabsColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTabsANull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TabsAColumn)
        End Function

        Public Sub SetTabsANull()
            Me(Me.tablePullDownLists.TabsAColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTabsBNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TabsBColumn)
        End Function

        Public Sub SetTabsBNull()
            Me(Me.tablePullDownLists.TabsBColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Like every pair here, this test only distinguishes DBNull from any stored value. An
        ''' empty string or zero in Billing_Cycle makes it return False.
        ''' </summary>
        Public Function IsBilling_CycleNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Billing_CycleColumn)
        End Function

        Public Sub SetBilling_CycleNull()
            Me(Me.tablePullDownLists.Billing_CycleColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSite_GridNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Site_GridColumn)
        End Function

        Public Sub SetSite_GridNull()
            Me(Me.tablePullDownLists.Site_GridColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Custom_1 through Custom_8 follow the same shape. On a row fresh from NewRow, each test
        ''' returns True unless its column's DefaultValue is something other than DBNull, since a
        ''' new row starts from each column's DefaultValue.
        ''' </summary>
        Public Function IsCustom_1Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_1Column)
        End Function

        Public Sub SetCustom_1Null()
            Me(Me.tablePullDownLists.Custom_1Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_2Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_2Column)
        End Function

        Public Sub SetCustom_2Null()
            Me(Me.tablePullDownLists.Custom_2Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_3Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_3Column)
        End Function

        Public Sub SetCustom_3Null()
            Me(Me.tablePullDownLists.Custom_3Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_4Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_4Column)
        End Function

        Public Sub SetCustom_4Null()
            Me(Me.tablePullDownLists.Custom_4Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_5Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_5Column)
        End Function

        Public Sub SetCustom_5Null()
            Me(Me.tablePullDownLists.Custom_5Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_6Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_6Column)
        End Function

        Public Sub SetCustom_6Null()
            Me(Me.tablePullDownLists.Custom_6Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_7Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_7Column)
        End Function

        Public Sub SetCustom_7Null()
            Me(Me.tablePullDownLists.Custom_7Column) = System.Convert.DBNull
        End Sub

        Public Function IsCustom_8Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Custom_8Column)
        End Function

        Public Sub SetCustom_8Null()
            Me(Me.tablePullDownLists.Custom_8Column) = System.Convert.DBNull
        End Sub

        Public Function IsGridZoneNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.GridZoneColumn)
        End Function

        Public Sub SetGridZoneNull()
            Me(Me.tablePullDownLists.GridZoneColumn) = System.Convert.DBNull
        End Sub

        Public Function IsReport_CategoryNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Report_CategoryColumn)
        End Function

        Public Sub SetReport_CategoryNull()
            Me(Me.tablePullDownLists.Report_CategoryColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPaper_SizeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Paper_SizeColumn)
        End Function

        Public Sub SetPaper_SizeNull()
            Me(Me.tablePullDownLists.Paper_SizeColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Height, Width and Orientation are independent cells. Clearing Height leaves Width as it
        ''' is, and no member here keeps the three consistent with one another.
        ''' </summary>
        Public Function IsHeightNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.HeightColumn)
        End Function

        Public Sub SetHeightNull()
            Me(Me.tablePullDownLists.HeightColumn) = System.Convert.DBNull
        End Sub

        Public Function IsWidthNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.WidthColumn)
        End Function

        Public Sub SetWidthNull()
            Me(Me.tablePullDownLists.WidthColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOrientationNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.OrientationColumn)
        End Function

        Public Sub SetOrientationNull()
            Me(Me.tablePullDownLists.OrientationColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPeople_in_CrewNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.People_in_CrewColumn)
        End Function

        Public Sub SetPeople_in_CrewNull()
            Me(Me.tablePullDownLists.People_in_CrewColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' After SetAutoInsertCodeNull, a later AcceptChanges makes DBNull the row's original value
        ''' too. RejectChanges before that point restores the value the row held beforehand.
        ''' </summary>
        Public Function IsAutoInsertCodeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AutoInsertCodeColumn)
        End Function

        Public Sub SetAutoInsertCodeNull()
            Me(Me.tablePullDownLists.AutoInsertCodeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsItemizeForExportNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.ItemizeForExportColumn)
        End Function

        Public Sub SetItemizeForExportNull()
            Me(Me.tablePullDownLists.ItemizeForExportColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' HoizontalDatum is spelled as the column member is. Renaming this pair without also
        ''' renaming HoizontalDatumColumn on the table would stop the code from building.
        ''' </summary>
        Public Function IsHoizontalDatumNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.HoizontalDatumColumn)
        End Function

        Public Sub SetHoizontalDatumNull()
            Me(Me.tablePullDownLists.HoizontalDatumColumn) = System.Convert.DBNull
        End Sub

        Public Function IsVerticalDatumNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.VerticalDatumColumn)
        End Function

        Public Sub SetVerticalDatumNull()
            Me(Me.tablePullDownLists.VerticalDatumColumn) = System.Convert.DBNull
        End Sub

        Public Function IsHorizontalMethodNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.HorizontalMethodColumn)
        End Function

        Public Sub SetHorizontalMethodNull()
            Me(Me.tablePullDownLists.HorizontalMethodColumn) = System.Convert.DBNull
        End Sub

        Public Function IsVerticalMethodNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.VerticalMethodColumn)
        End Function

        Public Sub SetVerticalMethodNull()
            Me(Me.tablePullDownLists.VerticalMethodColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PullDownListsRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' The row and action are stored once by the constructor and exposed only through read-only
        ''' properties, so a handler cannot swap the row or action it was given.
        ''' </summary>
        Private eventRow As PullDownListsRow
        Private eventAction As DataRowAction

        ''' <summary>
        ''' Takes the row that changed and the DataRowAction describing the change, such as Add,
        ''' Change or Delete. MyBase.New runs the EventArgs constructor before the two fields are
        ''' set.
        ''' </summary>
        Public Sub New(ByVal row As PullDownListsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Returns the same row reference passed to the constructor, so anything a handler writes
        ''' through it lands on that row in its table.
        ''' </summary>
        Public ReadOnly Property Row() As PullDownListsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Handlers branch on this value; for example, comparing it with DataRowAction.Add lets a
        ''' handler act only on newly added rows.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The signature takes the sender and a tblReportsRowChangeEvent argument, in the usual
    ''' sender-and-e shape, so any method with matching parameters can be attached to an event of
    ''' this delegate type.
    ''' </summary>
    Public Delegate Sub tblReportsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblReportsRowChangeEvent)

    ''' <summary>
    ''' A handler of this type receives the PullDownListsRowChangeEvent declared above and reads the
    ''' Row and Action it carries.
    ''' </summary>
    Public Delegate Sub PullDownListsRowChangeEventHandler(ByVal sender As Object, ByVal e As PullDownListsRowChangeEvent)
End Class
