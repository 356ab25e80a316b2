Option Strict Off
Option Explicit On

Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PullDownListsRow
        Inherits Global.System.Data.DataRow
        
        Public Property Payment_Plan() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Payment_PlanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Payment_PlanColumn) = value
            End Set
        End Property
        
        Public Property Payment_Method() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Payment_MethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Payment_MethodColumn) = value
            End Set
        End Property
        
        Public Property Current_Status() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Current_StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Current_StatusColumn) = value
            End Set
        End Property
        
        Public Property _Numbers_0_20() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Numbers_0_20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Numbers_0_20Column) = value
            End Set
        End Property
        
        Public Property Employee_Hidden_Category() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Employee_Hidden_CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Employee_Hidden_CategoryColumn) = value
            End Set
        End Property
        
        Public Property County() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.CountyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.CountyColumn) = value
            End Set
        End Property
        
        Public Property Communications_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Communications_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Communications_TypeColumn) = value
            End Set
        End Property
        
        Public Property Billing_Types() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Billing_TypesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Billing_TypesColumn) = value
            End Set
        End Property
        
        Public Property Billing_Status() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Billing_StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Billing_StatusColumn) = value
            End Set
        End Property
        
        Public Property Area() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.AreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.AreaColumn) = value
            End Set
        End Property
        
        Public Property AreaCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.AreaCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.AreaCodeColumn) = value
            End Set
        End Property
        
        Public Property Lot_Size() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Lot_SizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Lot_SizeColumn) = value
            End Set
        End Property
        
        Public Property Jurisdiction() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.JurisdictionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.JurisdictionColumn) = value
            End Set
        End Property
        
        Public Property Contact_Title() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Contact_TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Contact_TitleColumn) = value
            End Set
        End Property
        
        Public Property _Is_this_a_Type_of_Survey_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column) = value
            End Set
        End Property
        
        Public Property _Is_this_a_Document_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._Is_this_a_Document_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._Is_this_a_Document_Column) = value
            End Set
        End Property
        
        Public Property _ROS_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._ROS_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._ROS_Column) = value
            End Set
        End Property
        
        Public Property _OFFICE_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._OFFICE_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._OFFICE_Column) = value
            End Set
        End Property
        
        Public Property _FIELD_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._FIELD_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._FIELD_Column) = value
            End Set
        End Property
        
        Public Property TimeOfDay() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TimeOfDayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TimeOfDayColumn) = value
            End Set
        End Property
        
        Public Property Base_Survey_Cost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Base_Survey_CostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Base_Survey_CostColumn) = value
            End Set
        End Property
        
        Public Property WetlandsValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.WetlandsValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.WetlandsValueColumn) = value
            End Set
        End Property
        
        Public Property TreesValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TreesValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TreesValueColumn) = value
            End Set
        End Property
        
        Public Property SlopeValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.SlopeValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.SlopeValueColumn) = value
            End Set
        End Property
        
        Public Property ImprovementsValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.ImprovementsValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.ImprovementsValueColumn) = value
            End Set
        End Property
        
        Public Property BrushValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.BrushValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.BrushValueColumn) = value
            End Set
        End Property
        
        Public Property AccessValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.AccessValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.AccessValueColumn) = value
            End Set
        End Property
        
        Public Property CityDistance() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.CityDistanceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.CityDistanceColumn) = value
            End Set
        End Property
        
        Public Property BaseFieldHours() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.BaseFieldHoursColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.BaseFieldHoursColumn) = value
            End Set
        End Property
        
        Public Property BaseOfficeHours() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.BaseOfficeHoursColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.BaseOfficeHoursColumn) = value
            End Set
        End Property
        
        Public Property Expense_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Expense_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Expense_TypeColumn) = value
            End Set
        End Property
        
        Public Property EmployeeBillingRate() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.EmployeeBillingRateColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.EmployeeBillingRateColumn) = value
            End Set
        End Property
        
        Public Property EmployeeBillingDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.EmployeeBillingDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.EmployeeBillingDescriptionColumn) = value
            End Set
        End Property
        
        Public Property TypeOfDocument() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TypeOfDocumentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TypeOfDocumentColumn) = value
            End Set
        End Property
        
        Public Property _1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._1Column) = value
            End Set
        End Property
        
        Public Property _2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._2Column) = value
            End Set
        End Property
        
        Public Property _3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._3Column) = value
            End Set
        End Property
        
        Public Property _4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._4Column) = value
            End Set
        End Property
        
        Public Property _5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._5Column) = value
            End Set
        End Property
        
        Public Property _6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._6Column) = value
            End Set
        End Property
        
        Public Property _7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._7Column) = value
            End Set
        End Property
        
        Public Property _8() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._8Column) = value
            End Set
        End Property
        
        Public Property _9() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._9Column) = value
            End Set
        End Property
        
        Public Property _10() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._10Column) = value
            End Set
        End Property
        
        Public Property _11() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._11Column) = value
            End Set
        End Property
        
        Public Property _12() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._12Column) = value
            End Set
        End Property
        
        Public Property _13() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._13Column) = value
            End Set
        End Property
        
        Public Property _14() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._14Column) = value
            End Set
        End Property
        
        Public Property _15() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._15Column) = value
            End Set
        End Property
        
        Public Property _16() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._16Column) = value
            End Set
        End Property
        
        Public Property _21() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._21Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._21Column) = value
            End Set
        End Property
        
        Public Property _22() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._22Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._22Column) = value
            End Set
        End Property
        
    End Class
    
End Class
