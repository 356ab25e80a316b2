Option Strict Off
Option Explicit On

Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PullDownListsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnWork_Code = New Global.System.Data.DataColumn("Work Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork_Code)
            Me.columnWork_Code_Description = New Global.System.Data.DataColumn("Work Code Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWork_Code_Description)
            Me.columnDocument_Location = New Global.System.Data.DataColumn("Document Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocument_Location)
            Me.columnType_of_Survey = New Global.System.Data.DataColumn("Type of Survey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_of_Survey)
            Me.columnJob_Instructions = New Global.System.Data.DataColumn("Job Instructions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJob_Instructions)
            Me.columnType_of_Work = New Global.System.Data.DataColumn("Type of Work", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_of_Work)
            Me.columnCredit_Card_Type = New Global.System.Data.DataColumn("Credit Card Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredit_Card_Type)
            Me.columnTownship = New Global.System.Data.DataColumn("Township", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTownship)
            Me.column_Wetlands_ = New Global.System.Data.DataColumn("Wetlands?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Wetlands_)
            Me.column_Trees_ = New Global.System.Data.DataColumn("Trees?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Trees_)
            Me.column_Slope_ = New Global.System.Data.DataColumn("Slope?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Slope_)
            Me.column_Improvements_ = New Global.System.Data.DataColumn("Improvements?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Improvements_)
            Me.column_Brush_ = New Global.System.Data.DataColumn("Brush?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Brush_)
            Me.column_Access_ = New Global.System.Data.DataColumn("Access?", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Access_)
            Me.columnSection = New Global.System.Data.DataColumn("Section", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSection)
            Me.columnRange = New Global.System.Data.DataColumn("Range", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRange)
            Me.columnQuarters = New Global.System.Data.DataColumn("Quarters", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuarters)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnPayment_Plan = New Global.System.Data.DataColumn("Payment Plan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment_Plan)
            Me.columnPayment_Method = New Global.System.Data.DataColumn("Payment Method", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment_Method)
            Me.columnCurrent_Status = New Global.System.Data.DataColumn("Current Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrent_Status)
            Me.column_Numbers_0_20 = New Global.System.Data.DataColumn("Numbers 0-20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Numbers_0_20)
            Me.columnEmployee_Hidden_Category = New Global.System.Data.DataColumn("Employee Hidden Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee_Hidden_Category)
            Me.columnCounty = New Global.System.Data.DataColumn("County", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCounty)
            Me.columnCommunications_Type = New Global.System.Data.DataColumn("Communications Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunications_Type)
            Me.columnBilling_Types = New Global.System.Data.DataColumn("Billing Types", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilling_Types)
            Me.columnBilling_Status = New Global.System.Data.DataColumn("Billing Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilling_Status)
            Me.columnArea = New Global.System.Data.DataColumn("Area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArea)
            Me.columnAreaCode = New Global.System.Data.DataColumn("AreaCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAreaCode)
            Me.columnLot_Size = New Global.System.Data.DataColumn("Lot Size", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLot_Size)
            Me.columnJurisdiction = New Global.System.Data.DataColumn("Jurisdiction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJurisdiction)
            Me.columnContact_Title = New Global.System.Data.DataColumn("Contact Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact_Title)
            Me.column_Is_this_a_Type_of_Survey_ = New Global.System.Data.DataColumn("Is this a Type of Survey?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Is_this_a_Type_of_Survey_)
            Me.column_Is_this_a_Document_ = New Global.System.Data.DataColumn("Is this a Document?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Is_this_a_Document_)
            Me.column_ROS_ = New Global.System.Data.DataColumn("ROS?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_ROS_)
            Me.column_OFFICE_ = New Global.System.Data.DataColumn("OFFICE?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_OFFICE_)
            Me.column_FIELD_ = New Global.System.Data.DataColumn("FIELD?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_FIELD_)
            Me.columnTimeOfDay = New Global.System.Data.DataColumn("TimeOfDay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeOfDay)
            Me.columnBase_Survey_Cost = New Global.System.Data.DataColumn("Base Survey Cost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBase_Survey_Cost)
            Me.columnWetlandsValue = New Global.System.Data.DataColumn("WetlandsValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWetlandsValue)
            Me.columnTreesValue = New Global.System.Data.DataColumn("TreesValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTreesValue)
            Me.columnSlopeValue = New Global.System.Data.DataColumn("SlopeValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSlopeValue)
            Me.columnImprovementsValue = New Global.System.Data.DataColumn("ImprovementsValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImprovementsValue)
            Me.columnBrushValue = New Global.System.Data.DataColumn("BrushValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBrushValue)
            Me.columnAccessValue = New Global.System.Data.DataColumn("AccessValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccessValue)
            Me.columnCityDistance = New Global.System.Data.DataColumn("CityDistance", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityDistance)
            Me.columnBaseFieldHours = New Global.System.Data.DataColumn("BaseFieldHours", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFieldHours)
            Me.columnBaseOfficeHours = New Global.System.Data.DataColumn("BaseOfficeHours", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseOfficeHours)
            Me.columnExpense_Type = New Global.System.Data.DataColumn("Expense Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpense_Type)
            Me.columnEmployeeBillingRate = New Global.System.Data.DataColumn("EmployeeBillingRate", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeBillingRate)
            Me.columnEmployeeBillingDescription = New Global.System.Data.DataColumn("EmployeeBillingDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeBillingDescription)
            Me.columnTypeOfDocument = New Global.System.Data.DataColumn("TypeOfDocument", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeOfDocument)
            Me.column_1 = New Global.System.Data.DataColumn("1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_1)
            Me.column_2 = New Global.System.Data.DataColumn("2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_2)
            Me.column_3 = New Global.System.Data.DataColumn("3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_3)
            Me.column_4 = New Global.System.Data.DataColumn("4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_4)
            Me.column_5 = New Global.System.Data.DataColumn("5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_5)
            Me.column_6 = New Global.System.Data.DataColumn("6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_6)
            Me.column_7 = New Global.System.Data.DataColumn("7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_7)
            Me.column_8 = New Global.System.Data.DataColumn("8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_8)
            Me.column_9 = New Global.System.Data.DataColumn("9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_9)
            Me.column_10 = New Global.System.Data.DataColumn("10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_10)
            Me.column_11 = New Global.System.Data.DataColumn("11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_11)
            Me.column_12 = New Global.System.Data.DataColumn("12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_12)
            Me.column_13 = New Global.System.Data.DataColumn("13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_13)
            Me.column_14 = New Global.System.Data.DataColumn("14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_14)
            Me.column_15 = New Global.System.Data.DataColumn("15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_15)
            Me.column_16 = New Global.System.Data.DataColumn("16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_16)
            Me.column_21 = New Global.System.Data.DataColumn("21", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_21)
            Me.column_22 = New Global.System.Data.DataColumn("22", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_22)
            Me.column_41 = New Global.System.Data.DataColumn("41", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_41)
            Me.column_42 = New Global.System.Data.DataColumn("42", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_42)
            Me.column_51 = New Global.System.Data.DataColumn("51", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_51)
            Me.column_52 = New Global.System.Data.DataColumn("52", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_52)
            Me.column_53 = New Global.System.Data.DataColumn("53", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_53)
            Me.columnTabs = New Global.System.Data.DataColumn("Tabs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTabs)
            Me.columnTabsA = New Global.System.Data.DataColumn("TabsA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTabsA)
            Me.columnTabsB = New Global.System.Data.DataColumn("TabsB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTabsB)
            Me.columnBilling_Cycle = New Global.System.Data.DataColumn("Billing Cycle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBilling_Cycle)
            Me.columnSite_Grid = New Global.System.Data.DataColumn("Site Grid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSite_Grid)
            Me.columnCustom_1 = New Global.System.Data.DataColumn("Custom 1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_1)
            Me.columnCustom_2 = New Global.System.Data.DataColumn("Custom 2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_2)
            Me.columnCustom_3 = New Global.System.Data.DataColumn("Custom 3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_3)
            Me.columnCustom_4 = New Global.System.Data.DataColumn("Custom 4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_4)
            Me.columnCustom_5 = New Global.System.Data.DataColumn("Custom 5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_5)
            Me.columnCustom_6 = New Global.System.Data.DataColumn("Custom 6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_6)
            Me.columnCustom_7 = New Global.System.Data.DataColumn("Custom 7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_7)
            Me.columnCustom_8 = New Global.System.Data.DataColumn("Custom 8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_8)
            Me.columnGridZone = New Global.System.Data.DataColumn("GridZone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGridZone)
            Me.columnReport_Category = New Global.System.Data.DataColumn("Report Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReport_Category)
            Me.columnPaper_Size = New Global.System.Data.DataColumn("Paper Size", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaper_Size)
            Me.columnHeight = New Global.System.Data.DataColumn("Height", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeight)
            Me.columnWidth = New Global.System.Data.DataColumn("Width", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWidth)
            Me.columnOrientation = New Global.System.Data.DataColumn("Orientation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrientation)
            Me.columnPeople_in_Crew = New Global.System.Data.DataColumn("People in Crew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeople_in_Crew)
            Me.columnAutoInsertCode = New Global.System.Data.DataColumn("AutoInsertCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoInsertCode)
            Me.columnItemizeForExport = New Global.System.Data.DataColumn("ItemizeForExport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemizeForExport)
            Me.columnHorizontalDatum = New Global.System.Data.DataColumn("HorizontalDatum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHorizontalDatum)
            Me.columnVerticalDatum = New Global.System.Data.DataColumn("VerticalDatum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerticalDatum)
            Me.columnHorizontalMethod = New Global.System.Data.DataColumn("HorizontalMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHorizontalMethod)
            Me.columnVerticalMethod = New Global.System.Data.DataColumn("VerticalMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerticalMethod)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Update300DatasetKey2", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        Public Function NewPullDownListsRow() As PullDownListsRow
            Return CType(Me.NewRow,PullDownListsRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PullDownListsRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PullDownListsRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PullDownListsRowChanged(Me, New PullDownListsRowChangeEvent(CType(e.Row,PullDownListsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PullDownListsRowChanging(Me, New PullDownListsRowChangeEvent(CType(e.Row,PullDownListsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PullDownListsRowDeleted(Me, New PullDownListsRowChangeEvent(CType(e.Row,PullDownListsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PullDownListsRowDeleting(Me, New PullDownListsRowChangeEvent(CType(e.Row,PullDownListsRow), e.Action))
        End Sub
        
        Public Sub RemovePullDownListsRow(ByVal row As PullDownListsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class PullDownListsRow
        Inherits Global.System.Data.DataRow
        
        Private tablePullDownLists As PullDownListsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePullDownLists = CType(Me.Table,PullDownListsDataTable)
        End Sub
        
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tablePullDownLists.IDColumn),Integer)
            End Get
            Set
                Me(Me.tablePullDownLists.IDColumn) = value
            End Set
        End Property
        
        Public Property Work_Code() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Work_CodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Work_CodeColumn) = value
            End Set
        End Property
        
        Public Property Work_Code_Description() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Work_Code_DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Work_Code_DescriptionColumn) = value
            End Set
        End Property
        
        Public Property Document_Location() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Document_LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Document_LocationColumn) = value
            End Set
        End Property
        
        Public Property Type_of_Survey() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Type_of_SurveyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Type_of_SurveyColumn) = value
            End Set
        End Property
        
        Public Property Job_Instructions() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Job_InstructionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Job_InstructionsColumn) = value
            End Set
        End Property
        
        Public Property Type_of_Work() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Type_of_WorkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Type_of_WorkColumn) = value
            End Set
        End Property
        
        Public Property Credit_Card_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Credit_Card_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Credit_Card_TypeColumn) = value
            End Set
        End Property
        
        Public Property Township() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TownshipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TownshipColumn) = value
            End Set
        End Property
        
        Public Property _Wetlands_() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Wetlands_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Wetlands_Column) = value
            End Set
        End Property
        
        Public Property _Trees_() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Trees_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Trees_Column) = value
            End Set
        End Property
        
        Public Property _Slope_() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Slope_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Slope_Column) = value
            End Set
        End Property
        
        Public Property _Improvements_() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Improvements_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Improvements_Column) = value
            End Set
        End Property
        
        Public Property _Brush_() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Brush_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Brush_Column) = value
            End Set
        End Property
        
        Public Property _Access_() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Access_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Access_Column) = value
            End Set
        End Property
        
        Public Property Section() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.SectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.SectionColumn) = value
            End Set
        End Property
        
        Public Property Range() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.RangeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.RangeColumn) = value
            End Set
        End Property
        
        Public Property Quarters() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.QuartersColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.QuartersColumn) = value
            End Set
        End Property
        
        Public Property Priority() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.PriorityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.PriorityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
