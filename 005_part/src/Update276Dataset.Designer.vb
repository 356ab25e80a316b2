Option Strict Off
Option Explicit On

Partial Public Class Update276Dataset
	Inherits Global.System.Data.DataSet
	
	Partial Public Class tblReportsDataTable
		Inherits Global.System.Data.DataTable
		Implements Global.System.Collections.IEnumerable
		
		Private Sub InitClass()
			Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnID)
			Me.columnReport_Types = New Global.System.Data.DataColumn("Report Types", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnReport_Types)
			Me.column_Project_Manager_ = New Global.System.Data.DataColumn("Project Manager?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Project_Manager_)
			Me.column_Party_Chief_ = New Global.System.Data.DataColumn("Party Chief?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Party_Chief_)
			Me.column_Employee_ = New Global.System.Data.DataColumn("Employee?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Employee_)
			Me.column_Project_Name_ = New Global.System.Data.DataColumn("Project Name?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Project_Name_)
			Me.column_By_Date_ = New Global.System.Data.DataColumn("By Date?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_By_Date_)
			Me.column_Sort_By_Status_ = New Global.System.Data.DataColumn("Sort By Status?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Sort_By_Status_)
			Me.column_Sort_By_Office_Required_ = New Global.System.Data.DataColumn("Sort By Office Required?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Sort_By_Office_Required_)
			Me.column_Sort_By_Field_Work_Required_ = New Global.System.Data.DataColumn("Sort By Field Work Required?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Sort_By_Field_Work_Required_)
			Me.columnReport_Name = New Global.System.Data.DataColumn("Report Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnReport_Name)
			Me.columnSurvey_Type = New Global.System.Data.DataColumn("Survey Type", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnSurvey_Type)
			Me.column_Password_ = New Global.System.Data.DataColumn("Password?", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_Password_)
			Me.columnView = New Global.System.Data.DataColumn("View", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnView)
			Me.columnPassType = New Global.System.Data.DataColumn("PassType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnPassType)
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
			Me.column_17 = New Global.System.Data.DataColumn("17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_17)
			Me.column_18 = New Global.System.Data.DataColumn("18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_18)
			Me.column_19 = New Global.System.Data.DataColumn("19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_19)
			Me.column_20 = New Global.System.Data.DataColumn("20", GetType(String), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_20)
			Me.column_21 = New Global.System.Data.DataColumn("21", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_21)
			Me.column_22 = New Global.System.Data.DataColumn("22", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_22)
			Me.column_23 = New Global.System.Data.DataColumn("23", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_23)
			Me.column_24 = New Global.System.Data.DataColumn("24", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_24)
			Me.column_25 = New Global.System.Data.DataColumn("25", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_25)
			Me.column_26 = New Global.System.Data.DataColumn("26", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_26)
			Me.column_27 = New Global.System.Data.DataColumn("27", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_27)
			Me.column_28 = New Global.System.Data.DataColumn("28", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_28)
			Me.column_29 = New Global.System.Data.DataColumn("29", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_29)
			Me.column_30 = New Global.System.Data.DataColumn("30", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_30)
			Me.column_31 = New Global.System.Data.DataColumn("31", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_31)
			Me.column_32 = New Global.System.Data.DataColumn("32", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_32)
			Me.column_33 = New Global.System.Data.DataColumn("33", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_33)
			Me.column_34 = New Global.System.Data.DataColumn("34", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_34)
			Me.column_35 = New Global.System.Data.DataColumn("35", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_35)
			Me.column_36 = New Global.System.Data.DataColumn("36", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_36)
			Me.column_37 = New Global.System.Data.DataColumn("37", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_37)
			Me.column_38 = New Global.System.Data.DataColumn("38", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_38)
			Me.column_39 = New Global.System.Data.DataColumn("39", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_39)
			Me.column_40 = New Global.System.Data.DataColumn("40", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_40)
			Me.column_41 = New Global.System.Data.DataColumn("41", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_41)
			Me.column_42 = New Global.System.Data.DataColumn("42", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_42)
			Me.column_43 = New Global.System.Data.DataColumn("43", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_43)
			Me.column_44 = New Global.System.Data.DataColumn("44", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_44)
			Me.column_45 = New Global.System.Data.DataColumn("45", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_45)
			Me.column_46 = New Global.System.Data.DataColumn("46", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_46)
			Me.column_47 = New Global.System.Data.DataColumn("47", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_47)
			Me.column_48 = New Global.System.Data.DataColumn("48", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_48)
			Me.column_49 = New Global.System.Data.DataColumn("49", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_49)
			Me.column_50 = New Global.System.Data.DataColumn("50", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_50)
			Me.column_51 = New Global.System.Data.DataColumn("51", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_51)
			Me.column_52 = New Global.System.Data.DataColumn("52", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_52)
			Me.column_53 = New Global.System.Data.DataColumn("53", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_53)
			Me.column_54 = New Global.System.Data.DataColumn("54", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_54)
			Me.column_55 = New Global.System.Data.DataColumn("55", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_55)
			Me.column_56 = New Global.System.Data.DataColumn("56", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_56)
			Me.column_57 = New Global.System.Data.DataColumn("57", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_57)
			Me.column_58 = New Global.System.Data.DataColumn("58", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_58)
			Me.column_59 = New Global.System.Data.DataColumn("59", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_59)
			Me.column_60 = New Global.System.Data.DataColumn("60", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.column_60)
			Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
			MyBase.Columns.Add(Me.columnCategory)
			Me.columnID.AllowDBNull = false
		End Sub
		
		Public Function NewtblReportsRow() As tblReportsRow
			Return CType(Me.NewRow,tblReportsRow)
		End Function
		
		Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
			Return New tblReportsRow(builder)
		End Function
		
		Protected Overrides Function GetRowType() As Global.System.Type
			Return GetType(tblReportsRow)
		End Function
		
		Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanged(e)
			RaiseEvent tblReportsRowChanged(Me, New tblReportsRowChangeEvent(CType(e.Row,tblReportsRow), e.Action))
		End Sub
		
		Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowChanging(e)
			RaiseEvent tblReportsRowChanging(Me, New tblReportsRowChangeEvent(CType(e.Row,tblReportsRow), e.Action))
		End Sub
		
		Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleted(e)
			RaiseEvent tblReportsRowDeleted(Me, New tblReportsRowChangeEvent(CType(e.Row,tblReportsRow), e.Action))
		End Sub
		
		Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
			MyBase.OnRowDeleting(e)
			RaiseEvent tblReportsRowDeleting(Me, New tblReportsRowChangeEvent(CType(e.Row,tblReportsRow), e.Action))
		End Sub
		
		Public Sub RemovetblReportsRow(ByVal row As tblReportsRow)
			Me.Rows.Remove(row)
		End Sub
	End Class
	
	<System.Diagnostics.DebuggerStepThrough()>  _
	Partial Public Class tblReportsRow
		Inherits Global.System.Data.DataRow
		
		Private tabletblReports As tblReportsDataTable
		
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tabletblReports = CType(Me.Table,tblReportsDataTable)
		End Sub
		
		Public Property ID() As Integer
			Get
				Return CType(Me(Me.tabletblReports.IDColumn),Integer)
			End Get
			Set
				Me(Me.tabletblReports.IDColumn) = value
			End Set
		End Property
		
		Public Property Report_Types() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports.Report_TypesColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports.Report_TypesColumn) = value
			End Set
		End Property
		
		Public Property _Project_Manager_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Project_Manager_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Project_Manager_Column) = value
			End Set
		End Property
		
		Public Property _Party_Chief_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Party_Chief_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Party_Chief_Column) = value
			End Set
		End Property
		
		Public Property _Employee_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Employee_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Employee_Column) = value
			End Set
		End Property
		
		Public Property _Project_Name_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Project_Name_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Project_Name_Column) = value
			End Set
		End Property
		
		Public Property _By_Date_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._By_Date_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._By_Date_Column) = value
			End Set
		End Property
		
		Public Property _Sort_By_Status_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Sort_By_Status_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Sort_By_Status_Column) = value
			End Set
		End Property
		
		Public Property _Sort_By_Office_Required_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Sort_By_Office_Required_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Sort_By_Office_Required_Column) = value
			End Set
		End Property
		
		Public Property _Sort_By_Field_Work_Required_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Sort_By_Field_Work_Required_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Sort_By_Field_Work_Required_Column) = value
			End Set
		End Property
		
		Public Property Report_Name() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports.Report_NameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports.Report_NameColumn) = value
			End Set
		End Property
		
		Public Property Survey_Type() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports.Survey_TypeColumn),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports.Survey_TypeColumn) = value
			End Set
		End Property
		
		Public Property _Password_() As Boolean
			Get
				Try 
					Return CType(Me(Me.tabletblReports._Password_Column),Boolean)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._Password_Column) = value
			End Set
		End Property
		
		Public Property View() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports.ViewColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports.ViewColumn) = value
			End Set
		End Property
		
		Public Property PassType() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports.PassTypeColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports.PassTypeColumn) = value
			End Set
		End Property
		
		Public Property _1() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._1Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._1Column) = value
			End Set
		End Property
		
		Public Property _2() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._2Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._2Column) = value
			End Set
		End Property
		
		Public Property _3() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._3Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._3Column) = value
			End Set
		End Property
		
		Public Property _4() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._4Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._4Column) = value
			End Set
		End Property
		
		Public Property _5() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._5Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._5Column) = value
			End Set
		End Property
		
		Public Property _6() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._6Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._6Column) = value
			End Set
		End Property
		
		Public Property _7() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._7Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._7Column) = value
			End Set
		End Property
		
		Public Property _8() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._8Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._8Column) = value
			End Set
		End Property
		
		Public Property _9() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._9Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._9Column) = value
			End Set
		End Property
		
		Public Property _10() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._10Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._10Column) = value
			End Set
		End Property
		
		Public Property _11() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._11Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._11Column) = value
			End Set
		End Property
		
		Public Property _12() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._12Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._12Column) = value
			End Set
		End Property
		
		Public Property _13() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._13Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._13Column) = value
			End Set
		End Property
		
		Public Property _14() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._14Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._14Column) = value
			End Set
		End Property
		
		Public Property _15() As String
			Get
				Try 
					Return CType(Me(Me.tabletblReports._15Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tabletblReports._15Column) = value
			End Set
		End Property
		
	End Class
	
End Class
