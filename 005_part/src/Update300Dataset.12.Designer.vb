Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Public Sub Set_2Null()
            Me(Me.tabletblProjects._2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_3Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._3Column)
        End Function
        
        Public Sub Set_3Null()
            Me(Me.tabletblProjects._3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._4Column)
        End Function
        
        Public Sub Set_4Null()
            Me(Me.tabletblProjects._4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_11Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._11Column)
        End Function
        
        Public Sub Set_11Null()
            Me(Me.tabletblProjects._11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_42Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._42Column)
        End Function
        
        Public Sub Set_42Null()
            Me(Me.tabletblProjects._42Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_50Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._50Column)
        End Function
        
        Public Sub Set_50Null()
            Me(Me.tabletblProjects._50Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r1Column)
        End Function
        
        Public Sub Setr1Null()
            Me(Me.tabletblProjects.r1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r2Column)
        End Function
        
        Public Sub Setr2Null()
            Me(Me.tabletblProjects.r2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr3Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r3Column)
        End Function
        
        Public Sub Setr3Null()
            Me(Me.tabletblProjects.r3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r4Column)
        End Function
        
        Public Sub Setr4Null()
            Me(Me.tabletblProjects.r4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr5Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r5Column)
        End Function
        
        Public Sub Setr5Null()
            Me(Me.tabletblProjects.r5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr6Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r6Column)
        End Function
        
        Public Sub Setr6Null()
            Me(Me.tabletblProjects.r6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr7Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r7Column)
        End Function
        
        Public Sub Setr7Null()
            Me(Me.tabletblProjects.r7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr8Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r8Column)
        End Function
        
        Public Sub Setr8Null()
            Me(Me.tabletblProjects.r8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr9Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r9Column)
        End Function
        
        Public Sub Setr9Null()
            Me(Me.tabletblProjects.r9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr10Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r10Column)
        End Function
        
        Public Sub Setr10Null()
            Me(Me.tabletblProjects.r10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr11Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r11Column)
        End Function
        
        Public Sub Setr11Null()
            Me(Me.tabletblProjects.r11Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr12Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r12Column)
        End Function
        
        Public Sub Setr12Null()
            Me(Me.tabletblProjects.r12Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr13Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r13Column)
        End Function
        
        Public Sub Setr13Null()
            Me(Me.tabletblProjects.r13Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr14Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r14Column)
        End Function
        
        Public Sub Setr14Null()
            Me(Me.tabletblProjects.r14Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr15Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r15Column)
        End Function
        
        Public Sub Setr15Null()
            Me(Me.tabletblProjects.r15Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr16Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r16Column)
        End Function
        
        Public Sub Setr16Null()
            Me(Me.tabletblProjects.r16Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr17Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r17Column)
        End Function
        
        Public Sub Setr17Null()
            Me(Me.tabletblProjects.r17Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr18Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r18Column)
        End Function
        
        Public Sub Setr18Null()
            Me(Me.tabletblProjects.r18Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr19Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r19Column)
        End Function
        
        Public Sub Setr19Null()
            Me(Me.tabletblProjects.r19Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr20Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r20Column)
        End Function
        
        Public Sub Setr20Null()
            Me(Me.tabletblProjects.r20Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPercent_Complete2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Percent_Complete2Column)
        End Function
        
        Public Sub SetPercent_Complete2Null()
            Me(Me.tabletblProjects.Percent_Complete2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Ready_for_Work_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Ready_for_Work_Column)
        End Function
        
        Public Sub Set_Ready_for_Work_Null()
            Me(Me.tabletblProjects._Ready_for_Work_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsJob_Notes_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Job_Notes_FlagColumn)
        End Function
        
        Public Sub SetJob_Notes_FlagNull()
            Me(Me.tabletblProjects.Job_Notes_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsReason_for_Project_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Reason_for_Project_FlagColumn)
        End Function
        
        Public Sub SetReason_for_Project_FlagNull()
            Me(Me.tabletblProjects.Reason_for_Project_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsContact_Notes_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Contact_Notes_FlagColumn)
        End Function
        
        Public Sub SetContact_Notes_FlagNull()
            Me(Me.tabletblProjects.Contact_Notes_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsStatus_Notes_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Status_Notes_FlagColumn)
        End Function
        
        Public Sub SetStatus_Notes_FlagNull()
            Me(Me.tabletblProjects.Status_Notes_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsShort_Legal_Description_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Short_Legal_Description_FlagColumn)
        End Function
        
        Public Sub SetShort_Legal_Description_FlagNull()
            Me(Me.tabletblProjects.Short_Legal_Description_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsGeneral_Job_Instructions_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.General_Job_Instructions_FlagColumn)
        End Function
        
        Public Sub SetGeneral_Job_Instructions_FlagNull()
            Me(Me.tabletblProjects.General_Job_Instructions_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField_Crew_Instructions_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field_Crew_Instructions_FlagColumn)
        End Function
        
        Public Sub SetField_Crew_Instructions_FlagNull()
            Me(Me.tabletblProjects.Field_Crew_Instructions_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsEstimate_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Estimate_FlagColumn)
        End Function
        
        Public Sub SetEstimate_FlagNull()
            Me(Me.tabletblProjects.Estimate_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpecial_Site_Conditions_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Special_Site_Conditions_FlagColumn)
        End Function
        
        Public Sub SetSpecial_Site_Conditions_FlagNull()
            Me(Me.tabletblProjects.Special_Site_Conditions_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDisputes_or_Encroachments_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Disputes_or_Encroachments_FlagColumn)
        End Function
        
        Public Sub SetDisputes_or_Encroachments_FlagNull()
            Me(Me.tabletblProjects.Disputes_or_Encroachments_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPayment_Notes_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Payment_Notes_FlagColumn)
        End Function
        
        Public Sub SetPayment_Notes_FlagNull()
            Me(Me.tabletblProjects.Payment_Notes_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBilling_CycleNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Billing_CycleColumn)
        End Function
        
        Public Sub SetBilling_CycleNull()
            Me(Me.tabletblProjects.Billing_CycleColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_GridNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_GridColumn)
        End Function
        
        Public Sub SetSite_GridNull()
            Me(Me.tabletblProjects.Site_GridColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Grid_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Grid_2Column)
        End Function
        
        Public Sub SetSite_Grid_2Null()
            Me(Me.tabletblProjects.Site_Grid_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_1Column)
        End Function
        
        Public Sub SetCustom_1Null()
            Me(Me.tabletblProjects.Custom_1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_2Column)
        End Function
        
        Public Sub SetCustom_2Null()
            Me(Me.tabletblProjects.Custom_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_3Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_3Column)
        End Function
        
        Public Sub SetCustom_3Null()
            Me(Me.tabletblProjects.Custom_3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_4Column)
        End Function
        
        Public Sub SetCustom_4Null()
            Me(Me.tabletblProjects.Custom_4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_5Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_5Column)
        End Function
        
        Public Sub SetCustom_5Null()
            Me(Me.tabletblProjects.Custom_5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_6Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_6Column)
        End Function
        
        Public Sub SetCustom_6Null()
            Me(Me.tabletblProjects.Custom_6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_7Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_7Column)
        End Function
        
        Public Sub SetCustom_7Null()
            Me(Me.tabletblProjects.Custom_7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom_8Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom_8Column)
        End Function
        
        Public Sub SetCustom_8Null()
            Me(Me.tabletblProjects.Custom_8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsProject_Crew_Hours_UsingNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Project_Crew_Hours_UsingColumn)
        End Function
        
        Public Sub SetProject_Crew_Hours_UsingNull()
            Me(Me.tabletblProjects.Project_Crew_Hours_UsingColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBilling_Status_NotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Billing_Status_NotesColumn)
        End Function
        
        Public Sub SetBilling_Status_NotesNull()
            Me(Me.tabletblProjects.Billing_Status_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsBilling_Status_Notes_FlagNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Billing_Status_Notes_FlagColumn)
        End Function
        
        Public Sub SetBilling_Status_Notes_FlagNull()
            Me(Me.tabletblProjects.Billing_Status_Notes_FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNextBillingDateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.NextBillingDateColumn)
        End Function
        
        Public Sub SetNextBillingDateNull()
            Me(Me.tabletblProjects.NextBillingDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLastBillingDateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.LastBillingDateColumn)
        End Function
        
        Public Sub SetLastBillingDateNull()
            Me(Me.tabletblProjects.LastBillingDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_41Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._41Column)
        End Function
        
        Public Sub Set_41Null()
            Me(Me.tabletblProjects._41Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsROSStatusNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ROSStatusColumn)
        End Function
        
        Public Sub SetROSStatusNull()
            Me(Me.tabletblProjects.ROSStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsROSStatusNotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ROSStatusNotesColumn)
        End Function
        
        Public Sub SetROSStatusNotesNull()
            Me(Me.tabletblProjects.ROSStatusNotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsTypeOfWorkNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.TypeOfWorkColumn)
        End Function
        
        Public Sub SetTypeOfWorkNull()
            Me(Me.tabletblProjects.TypeOfWorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr21Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r21Column)
        End Function
        
        Public Sub Setr21Null()
            Me(Me.tabletblProjects.r21Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr22Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r22Column)
        End Function
        
        Public Sub Setr22Null()
            Me(Me.tabletblProjects.r22Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr23Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r23Column)
        End Function
        
        Public Sub Setr23Null()
            Me(Me.tabletblProjects.r23Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr24Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r24Column)
        End Function
        
        Public Sub Setr24Null()
            Me(Me.tabletblProjects.r24Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr25Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r25Column)
        End Function
        
        Public Sub Setr25Null()
            Me(Me.tabletblProjects.r25Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr26Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r26Column)
        End Function
        
        Public Sub Setr26Null()
            Me(Me.tabletblProjects.r26Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr27Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r27Column)
        End Function
        
        Public Sub Setr27Null()
            Me(Me.tabletblProjects.r27Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr28Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r28Column)
        End Function
        
        Public Sub Setr28Null()
            Me(Me.tabletblProjects.r28Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr29Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r29Column)
        End Function
        
        Public Sub Setr29Null()
            Me(Me.tabletblProjects.r29Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr30Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r30Column)
        End Function
        
        Public Sub Setr30Null()
            Me(Me.tabletblProjects.r30Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr31Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r31Column)
        End Function
        
        Public Sub Setr31Null()
            Me(Me.tabletblProjects.r31Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr32Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r32Column)
        End Function
        
        Public Sub Setr32Null()
            Me(Me.tabletblProjects.r32Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr33Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r33Column)
        End Function
        
        Public Sub Setr33Null()
            Me(Me.tabletblProjects.r33Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr34Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r34Column)
        End Function
        
        Public Sub Setr34Null()
            Me(Me.tabletblProjects.r34Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr35Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r35Column)
        End Function
        
        Public Sub Setr35Null()
            Me(Me.tabletblProjects.r35Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr36Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r36Column)
        End Function
        
        Public Sub Setr36Null()
            Me(Me.tabletblProjects.r36Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr37Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r37Column)
        End Function
        
        Public Sub Setr37Null()
            Me(Me.tabletblProjects.r37Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr38Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r38Column)
        End Function
        
        Public Sub Setr38Null()
            Me(Me.tabletblProjects.r38Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr39Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r39Column)
        End Function
        
        Public Sub Setr39Null()
            Me(Me.tabletblProjects.r39Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isr40Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.r40Column)
        End Function
        
        Public Sub Setr40Null()
            Me(Me.tabletblProjects.r40Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare1Column)
        End Function
        
        Public Sub SetSpare1Null()
            Me(Me.tabletblProjects.Spare1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare2Column)
        End Function
        
        Public Sub SetSpare2Null()
            Me(Me.tabletblProjects.Spare2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare3Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare3Column)
        End Function
        
        Public Sub SetSpare3Null()
            Me(Me.tabletblProjects.Spare3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare4Column)
        End Function
        
        Public Sub SetSpare4Null()
            Me(Me.tabletblProjects.Spare4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare5Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare5Column)
        End Function
        
        Public Sub SetSpare5Null()
            Me(Me.tabletblProjects.Spare5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare6Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare6Column)
        End Function
        
        Public Sub SetSpare6Null()
            Me(Me.tabletblProjects.Spare6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare7Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare7Column)
        End Function
        
        Public Sub SetSpare7Null()
            Me(Me.tabletblProjects.Spare7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare8Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare8Column)
        End Function
        
        Public Sub SetSpare8Null()
            Me(Me.tabletblProjects.Spare8Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare9Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare9Column)
        End Function
        
        Public Sub SetSpare9Null()
            Me(Me.tabletblProjects.Spare9Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpare10Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Spare10Column)
        End Function
        
        Public Sub SetSpare10Null()
            Me(Me.tabletblProjects.Spare10Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSiteLongLegalDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.SiteLongLegalDescriptionColumn)
        End Function
        
        Public Sub SetSiteLongLegalDescriptionNull()
            Me(Me.tabletblProjects.SiteLongLegalDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsROSSentDateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ROSSentDateColumn)
        End Function
        
        Public Sub SetROSSentDateNull()
            Me(Me.tabletblProjects.ROSSentDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom1Column)
        End Function
        
        Public Sub SetCustom1Null()
            Me(Me.tabletblProjects.Custom1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom2Column)
        End Function
        
        Public Sub SetCustom2Null()
            Me(Me.tabletblProjects.Custom2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom3Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom3Column)
        End Function
        
        Public Sub SetCustom3Null()
            Me(Me.tabletblProjects.Custom3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom4Column)
        End Function
        
        Public Sub SetCustom4Null()
            Me(Me.tabletblProjects.Custom4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom5Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom5Column)
        End Function
        
        Public Sub SetCustom5Null()
            Me(Me.tabletblProjects.Custom5Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom6Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom6Column)
        End Function
        
        Public Sub SetCustom6Null()
            Me(Me.tabletblProjects.Custom6Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom7Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom7Column)
        End Function
        
        Public Sub SetCustom7Null()
            Me(Me.tabletblProjects.Custom7Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCustom8Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Custom8Column)
        End Function
        
        Public Sub SetCustom8Null()
            Me(Me.tabletblProjects.Custom8Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class tblProjectsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblProjectsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        Public Sub New(ByVal row As tblProjectsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As tblProjectsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class TemplateListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnFilename As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Public Event TemplateListRowChanging As TemplateListRowChangeEventHandler
        
    End Class
    
End Class
