Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Public Function IsRecord_of_Survey_CompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Record_of_Survey_CompleteColumn)
        End Function
        
        Public Sub SetRecord_of_Survey_CompleteNull()
            Me(Me.tabletblProjects.Record_of_Survey_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRequires_Field_WorkNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Requires_Field_WorkColumn)
        End Function
        
        Public Sub SetRequires_Field_WorkNull()
            Me(Me.tabletblProjects.Requires_Field_WorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField_Work_CompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field_Work_CompleteColumn)
        End Function
        
        Public Sub SetField_Work_CompleteNull()
            Me(Me.tabletblProjects.Field_Work_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsRequires_Office_WorkNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Requires_Office_WorkColumn)
        End Function
        
        Public Sub SetRequires_Office_WorkNull()
            Me(Me.tabletblProjects.Requires_Office_WorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsOffice_Work_CompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Office_Work_CompleteColumn)
        End Function
        
        Public Sub SetOffice_Work_CompleteNull()
            Me(Me.tabletblProjects.Office_Work_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsLegal_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Legal_DescriptionColumn)
        End Function
        
        Public Sub SetLegal_DescriptionNull()
            Me(Me.tabletblProjects.Legal_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Legal_Received_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Legal_Received_Column)
        End Function
        
        Public Sub Set_Legal_Received_Null()
            Me(Me.tabletblProjects._Legal_Received_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPercent_CompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Percent_CompleteColumn)
        End Function
        
        Public Sub SetPercent_CompleteNull()
            Me(Me.tabletblProjects.Percent_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.PriorityColumn)
        End Function
        
        Public Sub SetPriorityNull()
            Me(Me.tabletblProjects.PriorityColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsJob_NotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Job_NotesColumn)
        End Function
        
        Public Sub SetJob_NotesNull()
            Me(Me.tabletblProjects.Job_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCall_Back_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Call_Back_DateColumn)
        End Function
        
        Public Sub SetCall_Back_DateNull()
            Me(Me.tabletblProjects.Call_Back_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_AddressNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_AddressColumn)
        End Function
        
        Public Sub SetSite_AddressNull()
            Me(Me.tabletblProjects.Site_AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_CityNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_CityColumn)
        End Function
        
        Public Sub SetSite_CityNull()
            Me(Me.tabletblProjects.Site_CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_CountyNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_CountyColumn)
        End Function
        
        Public Sub SetSite_CountyNull()
            Me(Me.tabletblProjects.Site_CountyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_StateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_StateColumn)
        End Function
        
        Public Sub SetSite_StateNull()
            Me(Me.tabletblProjects.Site_StateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_ZipNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_ZipColumn)
        End Function
        
        Public Sub SetSite_ZipNull()
            Me(Me.tabletblProjects.Site_ZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_AreaNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_AreaColumn)
        End Function
        
        Public Sub SetSite_AreaNull()
            Me(Me.tabletblProjects.Site_AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Thomas_GuideNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Thomas_GuideColumn)
        End Function
        
        Public Sub SetSite_Thomas_GuideNull()
            Me(Me.tabletblProjects.Site_Thomas_GuideColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Cross_ReferenceNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Cross_ReferenceColumn)
        End Function
        
        Public Sub SetSite_Cross_ReferenceNull()
            Me(Me.tabletblProjects.Site_Cross_ReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Plat_NameNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Plat_NameColumn)
        End Function
        
        Public Sub SetSite_Plat_NameNull()
            Me(Me.tabletblProjects.Site_Plat_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Lot__Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Lot__Column)
        End Function
        
        Public Sub Set_Site_Lot__Null()
            Me(Me.tabletblProjects._Site_Lot__Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Block__Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Block__Column)
        End Function
        
        Public Sub Set_Site_Block__Null()
            Me(Me.tabletblProjects._Site_Block__Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_VolumeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_VolumeColumn)
        End Function
        
        Public Sub SetSite_VolumeNull()
            Me(Me.tabletblProjects.Site_VolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_PageNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_PageColumn)
        End Function
        
        Public Sub SetSite_PageNull()
            Me(Me.tabletblProjects.Site_PageColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_1st_1_4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_1st_1_4Column)
        End Function
        
        Public Sub Set_Site_1st_1_4Null()
            Me(Me.tabletblProjects._Site_1st_1_4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_2nd_1_4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_2nd_1_4Column)
        End Function
        
        Public Sub Set_Site_2nd_1_4Null()
            Me(Me.tabletblProjects._Site_2nd_1_4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_SectionNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_SectionColumn)
        End Function
        
        Public Sub SetSite_SectionNull()
            Me(Me.tabletblProjects.Site_SectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_TownshipNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_TownshipColumn)
        End Function
        
        Public Sub SetSite_TownshipNull()
            Me(Me.tabletblProjects.Site_TownshipColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_RangeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_RangeColumn)
        End Function
        
        Public Sub SetSite_RangeNull()
            Me(Me.tabletblProjects.Site_RangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_1st_1_4_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_1st_1_4_2Column)
        End Function
        
        Public Sub Set_Site_1st_1_4_2Null()
            Me(Me.tabletblProjects._Site_1st_1_4_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_2nd_1_4_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_2nd_1_4_2Column)
        End Function
        
        Public Sub Set_Site_2nd_1_4_2Null()
            Me(Me.tabletblProjects._Site_2nd_1_4_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Section_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Section_2Column)
        End Function
        
        Public Sub SetSite_Section_2Null()
            Me(Me.tabletblProjects.Site_Section_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Township_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Township_2Column)
        End Function
        
        Public Sub SetSite_Township_2Null()
            Me(Me.tabletblProjects.Site_Township_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Range_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Range_2Column)
        End Function
        
        Public Sub SetSite_Range_2Null()
            Me(Me.tabletblProjects.Site_Range_2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Tax__Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Tax__Column)
        End Function
        
        Public Sub Set_Site_Tax__Null()
            Me(Me.tabletblProjects._Site_Tax__Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Legal_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Legal_DescriptionColumn)
        End Function
        
        Public Sub SetSite_Legal_DescriptionNull()
            Me(Me.tabletblProjects.Site_Legal_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Brush_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Brush_Column)
        End Function
        
        Public Sub Set_Site_Brush_Null()
            Me(Me.tabletblProjects._Site_Brush_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Trees_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Trees_Column)
        End Function
        
        Public Sub Set_Site_Trees_Null()
            Me(Me.tabletblProjects._Site_Trees_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Slope_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Slope_Column)
        End Function
        
        Public Sub Set_Site_Slope_Null()
            Me(Me.tabletblProjects._Site_Slope_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Wetlands_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Wetlands_Column)
        End Function
        
        Public Sub Set_Site_Wetlands_Null()
            Me(Me.tabletblProjects._Site_Wetlands_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Access_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Access_Column)
        End Function
        
        Public Sub Set_Site_Access_Null()
            Me(Me.tabletblProjects._Site_Access_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Improvements_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Improvements_Column)
        End Function
        
        Public Sub Set_Site_Improvements_Null()
            Me(Me.tabletblProjects._Site_Improvements_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSite_Special_ConditionsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Site_Special_ConditionsColumn)
        End Function
        
        Public Sub SetSite_Special_ConditionsNull()
            Me(Me.tabletblProjects.Site_Special_ConditionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Site_Disputes_Encroachments_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Site_Disputes_Encroachments_Column)
        End Function
        
        Public Sub Set_Site_Disputes_Encroachments_Null()
            Me(Me.tabletblProjects._Site_Disputes_Encroachments_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsReason_for_SurveyNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Reason_for_SurveyColumn)
        End Function
        
        Public Sub SetReason_for_SurveyNull()
            Me(Me.tabletblProjects.Reason_for_SurveyColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsInfo_NotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Info_NotesColumn)
        End Function
        
        Public Sub SetInfo_NotesNull()
            Me(Me.tabletblProjects.Info_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Hourly_Billing_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Hourly_Billing_Column)
        End Function
        
        Public Sub Set_Hourly_Billing_Null()
            Me(Me.tabletblProjects._Hourly_Billing_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPayment_PlanNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Payment_PlanColumn)
        End Function
        
        Public Sub SetPayment_PlanNull()
            Me(Me.tabletblProjects.Payment_PlanColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAuthorizationNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.AuthorizationColumn)
        End Function
        
        Public Sub SetAuthorizationNull()
            Me(Me.tabletblProjects.AuthorizationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAuthorization_DateNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Authorization_DateColumn)
        End Function
        
        Public Sub SetAuthorization_DateNull()
            Me(Me.tabletblProjects.Authorization_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Can_Client_Send_Deed_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Can_Client_Send_Deed_Column)
        End Function
        
        Public Sub Set_Can_Client_Send_Deed_Null()
            Me(Me.tabletblProjects._Can_Client_Send_Deed_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Told_of__50_Cancellation_Fee_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Told_of__50_Cancellation_Fee_Column)
        End Function
        
        Public Sub Set_Told_of__50_Cancellation_Fee_Null()
            Me(Me.tabletblProjects._Told_of__50_Cancellation_Fee_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPayment_NotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Payment_NotesColumn)
        End Function
        
        Public Sub SetPayment_NotesNull()
            Me(Me.tabletblProjects.Payment_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsProperty_OwnerNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Property_OwnerColumn)
        End Function
        
        Public Sub SetProperty_OwnerNull()
            Me(Me.tabletblProjects.Property_OwnerColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsJurisdictionNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.JurisdictionColumn)
        End Function
        
        Public Sub SetJurisdictionNull()
            Me(Me.tabletblProjects.JurisdictionColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsNot_to_ExceedNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Not_to_ExceedColumn)
        End Function
        
        Public Sub SetNot_to_ExceedNull()
            Me(Me.tabletblProjects.Not_to_ExceedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsHourly_DepositNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Hourly_DepositColumn)
        End Function
        
        Public Sub SetHourly_DepositNull()
            Me(Me.tabletblProjects.Hourly_DepositColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Iscontact1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.contact1Column)
        End Function
        
        Public Sub Setcontact1Null()
            Me(Me.tabletblProjects.contact1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFieldCrewInstructionsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.FieldCrewInstructionsColumn)
        End Function
        
        Public Sub SetFieldCrewInstructionsNull()
            Me(Me.tabletblProjects.FieldCrewInstructionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSpecificJobInstructionsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.SpecificJobInstructionsColumn)
        End Function
        
        Public Sub SetSpecificJobInstructionsNull()
            Me(Me.tabletblProjects.SpecificJobInstructionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is__ofLotsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.__ofLotsColumn)
        End Function
        
        Public Sub Set__ofLotsNull()
            Me(Me.tabletblProjects.__ofLotsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_DepositPaid_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._DepositPaid_Column)
        End Function
        
        Public Sub Set_DepositPaid_Null()
            Me(Me.tabletblProjects._DepositPaid_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_ContractSigned_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._ContractSigned_Column)
        End Function
        
        Public Sub Set_ContractSigned_Null()
            Me(Me.tabletblProjects._ContractSigned_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_Tentative_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._Tentative_Column)
        End Function
        
        Public Sub Set_Tentative_Null()
            Me(Me.tabletblProjects._Tentative_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_PickupContract_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._PickupContract_Column)
        End Function
        
        Public Sub Set_PickupContract_Null()
            Me(Me.tabletblProjects._PickupContract_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_PickupDeposit_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._PickupDeposit_Column)
        End Function
        
        Public Sub Set_PickupDeposit_Null()
            Me(Me.tabletblProjects._PickupDeposit_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_CanNotMove_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._CanNotMove_Column)
        End Function
        
        Public Sub Set_CanNotMove_Null()
            Me(Me.tabletblProjects._CanNotMove_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsScheduleNotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ScheduleNotesColumn)
        End Function
        
        Public Sub SetScheduleNotesNull()
            Me(Me.tabletblProjects.ScheduleNotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsFlagForNotesNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.FlagForNotesColumn)
        End Function
        
        Public Sub SetFlagForNotesNull()
            Me(Me.tabletblProjects.FlagForNotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCallClientNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.CallClientColumn)
        End Function
        
        Public Sub SetCallClientNull()
            Me(Me.tabletblProjects.CallClientColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCallClient2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.CallClient2Column)
        End Function
        
        Public Sub SetCallClient2Null()
            Me(Me.tabletblProjects.CallClient2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPickupLegalNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.PickupLegalColumn)
        End Function
        
        Public Sub SetPickupLegalNull()
            Me(Me.tabletblProjects.PickupLegalColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_PaymentArrangements_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._PaymentArrangements_Column)
        End Function
        
        Public Sub Set_PaymentArrangements_Null()
            Me(Me.tabletblProjects._PaymentArrangements_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_ContractArrangements_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._ContractArrangements_Column)
        End Function
        
        Public Sub Set_ContractArrangements_Null()
            Me(Me.tabletblProjects._ContractArrangements_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField0CheckNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field0CheckColumn)
        End Function
        
        Public Sub SetField0CheckNull()
            Me(Me.tabletblProjects.Field0CheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field1Column)
        End Function
        
        Public Sub SetField1Null()
            Me(Me.tabletblProjects.Field1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField1CheckNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field1CheckColumn)
        End Function
        
        Public Sub SetField1CheckNull()
            Me(Me.tabletblProjects.Field1CheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field2Column)
        End Function
        
        Public Sub SetField2Null()
            Me(Me.tabletblProjects.Field2Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField2CheckNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field2CheckColumn)
        End Function
        
        Public Sub SetField2CheckNull()
            Me(Me.tabletblProjects.Field2CheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField3Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field3Column)
        End Function
        
        Public Sub SetField3Null()
            Me(Me.tabletblProjects.Field3Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField3CheckNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field3CheckColumn)
        End Function
        
        Public Sub SetField3CheckNull()
            Me(Me.tabletblProjects.Field3CheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField4Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field4Column)
        End Function
        
        Public Sub SetField4Null()
            Me(Me.tabletblProjects.Field4Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsField4CheckNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Field4CheckColumn)
        End Function
        
        Public Sub SetField4CheckNull()
            Me(Me.tabletblProjects.Field4CheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_JobSetup_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._JobSetup_Column)
        End Function
        
        Public Sub Set_JobSetup_Null()
            Me(Me.tabletblProjects._JobSetup_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_GaveROSRequirements_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._GaveROSRequirements_Column)
        End Function
        
        Public Sub Set_GaveROSRequirements_Null()
            Me(Me.tabletblProjects._GaveROSRequirements_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsROSTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ROSTypeColumn)
        End Function
        
        Public Sub SetROSTypeNull()
            Me(Me.tabletblProjects.ROSTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDate_SentNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Date_SentColumn)
        End Function
        
        Public Sub SetDate_SentNull()
            Me(Me.tabletblProjects.Date_SentColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsDate_ReceivedNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Date_ReceivedColumn)
        End Function
        
        Public Sub SetDate_ReceivedNull()
            Me(Me.tabletblProjects.Date_ReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsROS_PaidNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ROS_PaidColumn)
        End Function
        
        Public Sub SetROS_PaidNull()
            Me(Me.tabletblProjects.ROS_PaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.CommentsColumn)
        End Function
        
        Public Sub SetCommentsNull()
            Me(Me.tabletblProjects.CommentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsSent_BackNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Sent_BackColumn)
        End Function
        
        Public Sub SetSent_BackNull()
            Me(Me.tabletblProjects.Sent_BackColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsReceived_BackNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Received_BackColumn)
        End Function
        
        Public Sub SetReceived_BackNull()
            Me(Me.tabletblProjects.Received_BackColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPaid_BarryNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.Paid_BarryColumn)
        End Function
        
        Public Sub SetPaid_BarryNull()
            Me(Me.tabletblProjects.Paid_BarryColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsROSCostNull() As Boolean
            Return Me.IsNull(Me.tabletblProjects.ROSCostColumn)
        End Function
        
        Public Sub SetROSCostNull()
            Me(Me.tabletblProjects.ROSCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_NotesAddressed_Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._NotesAddressed_Column)
        End Function
        
        Public Sub Set_NotesAddressed_Null()
            Me(Me.tabletblProjects._NotesAddressed_Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_1Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._1Column)
        End Function
        
        Public Sub Set_1Null()
            Me(Me.tabletblProjects._1Column) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Is_2Null() As Boolean
            Return Me.IsNull(Me.tabletblProjects._2Column)
        End Function
        
    End Class
    
End Class
