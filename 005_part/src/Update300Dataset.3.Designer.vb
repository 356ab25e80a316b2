Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PullDownListsRow
        Inherits Global.System.Data.DataRow
        
        Public Property _41() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._41Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._41Column) = value
            End Set
        End Property
        
        Public Property _42() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._42Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._42Column) = value
            End Set
        End Property
        
        Public Property _51() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._51Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._51Column) = value
            End Set
        End Property
        
        Public Property _52() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._52Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._52Column) = value
            End Set
        End Property
        
        Public Property _53() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists._53Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists._53Column) = value
            End Set
        End Property
        
        Public Property Tabs() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TabsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TabsColumn) = value
            End Set
        End Property
        
        Public Property TabsA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TabsAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TabsAColumn) = value
            End Set
        End Property
        
        Public Property TabsB() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.TabsBColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.TabsBColumn) = value
            End Set
        End Property
        
        Public Property Billing_Cycle() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Billing_CycleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Billing_CycleColumn) = value
            End Set
        End Property
        
        Public Property Site_Grid() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Site_GridColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Site_GridColumn) = value
            End Set
        End Property
        
        Public Property Custom_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_1Column) = value
            End Set
        End Property
        
        Public Property Custom_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_2Column) = value
            End Set
        End Property
        
        Public Property Custom_3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_3Column) = value
            End Set
        End Property
        
        Public Property Custom_4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_4Column) = value
            End Set
        End Property
        
        Public Property Custom_5() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_5Column) = value
            End Set
        End Property
        
        Public Property Custom_6() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_6Column) = value
            End Set
        End Property
        
        Public Property Custom_7() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_7Column) = value
            End Set
        End Property
        
        Public Property Custom_8() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Custom_8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Custom_8Column) = value
            End Set
        End Property
        
        Public Property GridZone() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.GridZoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.GridZoneColumn) = value
            End Set
        End Property
        
        Public Property Report_Category() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Report_CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Report_CategoryColumn) = value
            End Set
        End Property
        
        Public Property Paper_Size() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.Paper_SizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.Paper_SizeColumn) = value
            End Set
        End Property
        
        Public Property Height() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.HeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.HeightColumn) = value
            End Set
        End Property
        
        Public Property Width() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.WidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.WidthColumn) = value
            End Set
        End Property
        
        Public Property Orientation() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.OrientationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.OrientationColumn) = value
            End Set
        End Property
        
        Public Property People_in_Crew() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.People_in_CrewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.People_in_CrewColumn) = value
            End Set
        End Property
        
        Public Property AutoInsertCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.AutoInsertCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.AutoInsertCodeColumn) = value
            End Set
        End Property
        
        Public Property ItemizeForExport() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.ItemizeForExportColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.ItemizeForExportColumn) = value
            End Set
        End Property
        
        Public Property HorizontalDatum() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.HorizontalDatumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.HorizontalDatumColumn) = value
            End Set
        End Property
        
        Public Property VerticalDatum() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.VerticalDatumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.VerticalDatumColumn) = value
            End Set
        End Property
        
        Public Property HorizontalMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.HorizontalMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.HorizontalMethodColumn) = value
            End Set
        End Property
        
        Public Property VerticalMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tablePullDownLists.VerticalMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePullDownLists.VerticalMethodColumn) = value
            End Set
        End Property
        
        Public Function IsWork_CodeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Work_CodeColumn)
        End Function
        
        Public Sub SetWork_CodeNull()
            Me(Me.tablePullDownLists.Work_CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsWork_Code_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Work_Code_DescriptionColumn)
        End Function
        
        Public Sub SetWork_Code_DescriptionNull()
            Me(Me.tablePullDownLists.Work_Code_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDocument_LocationNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Document_LocationColumn)
        End Function
        
        Public Sub SetDocument_LocationNull()
            Me(Me.tablePullDownLists.Document_LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsType_of_SurveyNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Type_of_SurveyColumn)
        End Function
        
        Public Sub SetType_of_SurveyNull()
            Me(Me.tablePullDownLists.Type_of_SurveyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsJob_InstructionsNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Job_InstructionsColumn)
        End Function
        
        Public Sub SetJob_InstructionsNull()
            Me(Me.tablePullDownLists.Job_InstructionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsType_of_WorkNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Type_of_WorkColumn)
        End Function
        
        Public Sub SetType_of_WorkNull()
            Me(Me.tablePullDownLists.Type_of_WorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCredit_Card_TypeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Credit_Card_TypeColumn)
        End Function
        
        Public Sub SetCredit_Card_TypeNull()
            Me(Me.tablePullDownLists.Credit_Card_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTownshipNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TownshipColumn)
        End Function
        
        Public Sub SetTownshipNull()
            Me(Me.tablePullDownLists.TownshipColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Wetlands_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Wetlands_Column)
        End Function
        
        Public Sub Set_Wetlands_Null()
            Me(Me.tablePullDownLists._Wetlands_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Trees_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Trees_Column)
        End Function
        
        Public Sub Set_Trees_Null()
            Me(Me.tablePullDownLists._Trees_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Slope_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Slope_Column)
        End Function
        
        Public Sub Set_Slope_Null()
            Me(Me.tablePullDownLists._Slope_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Improvements_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Improvements_Column)
        End Function
        
        Public Sub Set_Improvements_Null()
            Me(Me.tablePullDownLists._Improvements_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Brush_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Brush_Column)
        End Function
        
        Public Sub Set_Brush_Null()
            Me(Me.tablePullDownLists._Brush_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Access_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Access_Column)
        End Function
        
        Public Sub Set_Access_Null()
            Me(Me.tablePullDownLists._Access_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSectionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.SectionColumn)
        End Function
        
        Public Sub SetSectionNull()
            Me(Me.tablePullDownLists.SectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRangeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.RangeColumn)
        End Function
        
        Public Sub SetRangeNull()
            Me(Me.tablePullDownLists.RangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsQuartersNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.QuartersColumn)
        End Function
        
        Public Sub SetQuartersNull()
            Me(Me.tablePullDownLists.QuartersColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.PriorityColumn)
        End Function
        
        Public Sub SetPriorityNull()
            Me(Me.tablePullDownLists.PriorityColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPayment_PlanNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Payment_PlanColumn)
        End Function
        
        Public Sub SetPayment_PlanNull()
            Me(Me.tablePullDownLists.Payment_PlanColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPayment_MethodNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Payment_MethodColumn)
        End Function
        
        Public Sub SetPayment_MethodNull()
            Me(Me.tablePullDownLists.Payment_MethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCurrent_StatusNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Current_StatusColumn)
        End Function
        
        Public Sub SetCurrent_StatusNull()
            Me(Me.tablePullDownLists.Current_StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Numbers_0_20Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Numbers_0_20Column)
        End Function
        
        Public Sub Set_Numbers_0_20Null()
            Me(Me.tablePullDownLists._Numbers_0_20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEmployee_Hidden_CategoryNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Employee_Hidden_CategoryColumn)
        End Function
        
        Public Sub SetEmployee_Hidden_CategoryNull()
            Me(Me.tablePullDownLists.Employee_Hidden_CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.CountyColumn)
        End Function
        
        Public Sub SetCountyNull()
            Me(Me.tablePullDownLists.CountyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommunications_TypeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Communications_TypeColumn)
        End Function
        
        Public Sub SetCommunications_TypeNull()
            Me(Me.tablePullDownLists.Communications_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBilling_TypesNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Billing_TypesColumn)
        End Function
        
        Public Sub SetBilling_TypesNull()
            Me(Me.tablePullDownLists.Billing_TypesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBilling_StatusNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Billing_StatusColumn)
        End Function
        
        Public Sub SetBilling_StatusNull()
            Me(Me.tablePullDownLists.Billing_StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AreaColumn)
        End Function
        
        Public Sub SetAreaNull()
            Me(Me.tablePullDownLists.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAreaCodeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.AreaCodeColumn)
        End Function
        
        Public Sub SetAreaCodeNull()
            Me(Me.tablePullDownLists.AreaCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLot_SizeNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Lot_SizeColumn)
        End Function
        
        Public Sub SetLot_SizeNull()
            Me(Me.tablePullDownLists.Lot_SizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsJurisdictionNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.JurisdictionColumn)
        End Function
        
        Public Sub SetJurisdictionNull()
            Me(Me.tablePullDownLists.JurisdictionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsContact_TitleNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Contact_TitleColumn)
        End Function
        
        Public Sub SetContact_TitleNull()
            Me(Me.tablePullDownLists.Contact_TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Is_this_a_Type_of_Survey_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column)
        End Function
        
        Public Sub Set_Is_this_a_Type_of_Survey_Null()
            Me(Me.tablePullDownLists._Is_this_a_Type_of_Survey_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Is_this_a_Document_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._Is_this_a_Document_Column)
        End Function
        
        Public Sub Set_Is_this_a_Document_Null()
            Me(Me.tablePullDownLists._Is_this_a_Document_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_ROS_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._ROS_Column)
        End Function
        
        Public Sub Set_ROS_Null()
            Me(Me.tablePullDownLists._ROS_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_OFFICE_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._OFFICE_Column)
        End Function
        
        Public Sub Set_OFFICE_Null()
            Me(Me.tablePullDownLists._OFFICE_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_FIELD_Null() As Boolean
            Return Me.IsNull(Me.tablePullDownLists._FIELD_Column)
        End Function
        
        Public Sub Set_FIELD_Null()
            Me(Me.tablePullDownLists._FIELD_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTimeOfDayNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.TimeOfDayColumn)
        End Function
        
        Public Sub SetTimeOfDayNull()
            Me(Me.tablePullDownLists.TimeOfDayColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBase_Survey_CostNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.Base_Survey_CostColumn)
        End Function
        
        Public Sub SetBase_Survey_CostNull()
            Me(Me.tablePullDownLists.Base_Survey_CostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsWetlandsValueNull() As Boolean
            Return Me.IsNull(Me.tablePullDownLists.WetlandsValueColumn)
        End Function
        
    End Class
    
End Class
