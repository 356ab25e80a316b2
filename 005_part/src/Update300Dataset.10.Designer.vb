Option Strict Off
Option Explicit On

Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Public Property r28() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r28Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r28Column) = value
            End Set
        End Property
        
        Public Property r29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r29Column) = value
            End Set
        End Property
        
        Public Property r30() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r30Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r30Column) = value
            End Set
        End Property
        
        Public Property r31() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r31Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r31Column) = value
            End Set
        End Property
        
        Public Property r32() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r32Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r32Column) = value
            End Set
        End Property
        
        Public Property r33() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r33Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r33Column) = value
            End Set
        End Property
        
        Public Property r34() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r34Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r34Column) = value
            End Set
        End Property
        
        Public Property r35() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r35Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r35Column) = value
            End Set
        End Property
        
        Public Property r36() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r36Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r36Column) = value
            End Set
        End Property
        
        Public Property r37() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r37Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r37Column) = value
            End Set
        End Property
        
        Public Property r38() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r38Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r38Column) = value
            End Set
        End Property
        
        Public Property r39() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r39Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r39Column) = value
            End Set
        End Property
        
        Public Property r40() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r40Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r40Column) = value
            End Set
        End Property
        
        Public Property Spare1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare1Column) = value
            End Set
        End Property
        
        Public Property Spare2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare2Column) = value
            End Set
        End Property
        
        Public Property Spare3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare3Column) = value
            End Set
        End Property
        
        Public Property Spare4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare4Column) = value
            End Set
        End Property
        
        Public Property Spare5() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare5Column) = value
            End Set
        End Property
        
        Public Property Spare6() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare6Column) = value
            End Set
        End Property
        
        Public Property Spare7() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare7Column) = value
            End Set
        End Property
        
        Public Property Spare8() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare8Column) = value
            End Set
        End Property
        
        Public Property Spare9() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare9Column) = value
            End Set
        End Property
        
        Public Property Spare10() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Spare10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Spare10Column) = value
            End Set
        End Property
        
        Public Property SiteLongLegalDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.SiteLongLegalDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.SiteLongLegalDescriptionColumn) = value
            End Set
        End Property
        
        Public Property ROSSentDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ROSSentDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ROSSentDateColumn) = value
            End Set
        End Property
        
        Public Property Custom1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom1Column) = value
            End Set
        End Property
        
        Public Property Custom2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom2Column) = value
            End Set
        End Property
        
        Public Property Custom3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom3Column) = value
            End Set
        End Property
        
        Public Property Custom4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom4Column) = value
            End Set
        End Property
        
        Public Property Custom5() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom5Column) = value
            End Set
        End Property
        
        Public Property Custom6() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom6Column) = value
            End Set
        End Property
        
        Public Property Custom7() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom7Column) = value
            End Set
        End Property
        
        Public Property Custom8() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom8Column) = value
            End Set
        End Property
        
        Public Function IsProject_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Project_NameColumn)
        End Function
        
        Public Sub SetProject_NameNull()
            Me(Me.tabletblProjects.Project_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsProject_ReferanceNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Project_ReferanceColumn)
        End Function
        
        Public Sub SetProject_ReferanceNull()
            Me(Me.tabletblProjects.Project_ReferanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Contract_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Contract_Column)
        End Function
        
        Public Sub Set_Contract_Null()
            Me(Me.tabletblProjects._Contract_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_PO_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._PO_Column)
        End Function
        
        Public Sub Set_PO_Null()
            Me(Me.tabletblProjects._PO_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Geo_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Geo_Column)
        End Function
        
        Public Sub Set_Geo_Null()
            Me(Me.tabletblProjects._Geo_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAssessed_ValueNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Assessed_ValueColumn)
        End Function
        
        Public Sub SetAssessed_ValueNull()
            Me(Me.tabletblProjects.Assessed_ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLot_SizeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Lot_SizeColumn)
        End Function
        
        Public Sub SetLot_SizeNull()
            Me(Me.tabletblProjects.Lot_SizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLot_Size_TypeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Lot_Size_TypeColumn)
        End Function
        
        Public Sub SetLot_Size_TypeNull()
            Me(Me.tabletblProjects.Lot_Size_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBusiness_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Business_NameColumn)
        End Function
        
        Public Sub SetBusiness_NameNull()
            Me(Me.tabletblProjects.Business_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBusiness_TypeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Business_TypeColumn)
        End Function
        
        Public Sub SetBusiness_TypeNull()
            Me(Me.tabletblProjects.Business_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.TitleColumn)
        End Function
        
        Public Sub SetTitleNull()
            Me(Me.tabletblProjects.TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsInitial_Contact_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Initial_Contact_NameColumn)
        End Function
        
        Public Sub SetInitial_Contact_NameNull()
            Me(Me.tabletblProjects.Initial_Contact_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsInitial_Contact_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Initial_Contact_DateColumn)
        End Function
        
        Public Sub SetInitial_Contact_DateNull()
            Me(Me.tabletblProjects.Initial_Contact_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGo_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Go_DateColumn)
        End Function
        
        Public Sub SetGo_DateNull()
            Me(Me.tabletblProjects.Go_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsScheduled_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Scheduled_DateColumn)
        End Function
        
        Public Sub SetScheduled_DateNull()
            Me(Me.tabletblProjects.Scheduled_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsOffice_Due_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Office_Due_DateColumn)
        End Function
        
        Public Sub SetOffice_Due_DateNull()
            Me(Me.tabletblProjects.Office_Due_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRequired_Due_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Required_Due_DateColumn)
        End Function
        
        Public Sub SetRequired_Due_DateNull()
            Me(Me.tabletblProjects.Required_Due_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCurrent_StatusNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Current_StatusColumn)
        End Function
        
        Public Sub SetCurrent_StatusNull()
            Me(Me.tabletblProjects.Current_StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStatus_NotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Status_NotesColumn)
        End Function
        
        Public Sub SetStatus_NotesNull()
            Me(Me.tabletblProjects.Status_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsProjected_Field_ManhoursNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Projected_Field_ManhoursColumn)
        End Function
        
        Public Sub SetProjected_Field_ManhoursNull()
            Me(Me.tabletblProjects.Projected_Field_ManhoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsProjected_Office_ManhoursNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Projected_Office_ManhoursColumn)
        End Function
        
        Public Sub SetProjected_Office_ManhoursNull()
            Me(Me.tabletblProjects.Projected_Office_ManhoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTotal_Field_Crew_Hours_BilledNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Total_Field_Crew_Hours_BilledColumn)
        End Function
        
        Public Sub SetTotal_Field_Crew_Hours_BilledNull()
            Me(Me.tabletblProjects.Total_Field_Crew_Hours_BilledColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTotal_Office_Manhours_BilledNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Total_Office_Manhours_BilledColumn)
        End Function
        
        Public Sub SetTotal_Office_Manhours_BilledNull()
            Me(Me.tabletblProjects.Total_Office_Manhours_BilledColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsJob_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Job_DescriptionColumn)
        End Function
        
        Public Sub SetJob_DescriptionNull()
            Me(Me.tabletblProjects.Job_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEstimateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.EstimateColumn)
        End Function
        
        Public Sub SetEstimateNull()
            Me(Me.tabletblProjects.EstimateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPriceNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.PriceColumn)
        End Function
        
        Public Sub SetPriceNull()
            Me(Me.tabletblProjects.PriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBilling_StatusNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Billing_StatusColumn)
        End Function
        
        Public Sub SetBilling_StatusNull()
            Me(Me.tabletblProjects.Billing_StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsProject_ManagerIDNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Project_ManagerIDColumn)
        End Function
        
        Public Sub SetProject_ManagerIDNull()
            Me(Me.tabletblProjects.Project_ManagerIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsParty_ChiefIDNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Party_ChiefIDColumn)
        End Function
        
        Public Sub SetParty_ChiefIDNull()
            Me(Me.tabletblProjects.Party_ChiefIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSurvey_TypeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Survey_TypeColumn)
        End Function
        
        Public Sub SetSurvey_TypeNull()
            Me(Me.tabletblProjects.Survey_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Schedule_Office_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Schedule_Office_Column)
        End Function
        
        Public Sub Set_Schedule_Office_Null()
            Me(Me.tabletblProjects._Schedule_Office_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLine_Stake_DetailsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Line_Stake_DetailsColumn)
        End Function
        
        Public Sub SetLine_Stake_DetailsNull()
            Me(Me.tabletblProjects.Line_Stake_DetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is___of_Line_StakesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.___of_Line_StakesColumn)
        End Function
        
        Public Sub Set___of_Line_StakesNull()
            Me(Me.tabletblProjects.___of_Line_StakesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCorner_Stake_DetailsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Corner_Stake_DetailsColumn)
        End Function
        
        Public Sub SetCorner_Stake_DetailsNull()
            Me(Me.tabletblProjects.Corner_Stake_DetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is___of_Stake_CornersNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.___of_Stake_CornersColumn)
        End Function
        
        Public Sub Set___of_Stake_CornersNull()
            Me(Me.tabletblProjects.___of_Stake_CornersColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsIncludes_Record_of_SurveyNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Includes_Record_of_SurveyColumn)
        End Function
        
        Public Sub SetIncludes_Record_of_SurveyNull()
            Me(Me.tabletblProjects.Includes_Record_of_SurveyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
