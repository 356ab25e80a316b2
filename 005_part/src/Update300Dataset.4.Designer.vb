Option Strict Off
Option Explicit On

Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet

    Partial Public Class tblProjectsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private column_42 As Global.System.Data.DataColumn

        Private column_50 As Global.System.Data.DataColumn

        Private columnr1 As Global.System.Data.DataColumn

        Private columnr2 As Global.System.Data.DataColumn

        Private columnr3 As Global.System.Data.DataColumn

        Private columnr4 As Global.System.Data.DataColumn

        Private columnr5 As Global.System.Data.DataColumn

        Private columnr6 As Global.System.Data.DataColumn

        Private columnr7 As Global.System.Data.DataColumn

        Private columnr8 As Global.System.Data.DataColumn

        Private columnr9 As Global.System.Data.DataColumn

        Private columnr10 As Global.System.Data.DataColumn

        Private columnr11 As Global.System.Data.DataColumn

        Private columnr12 As Global.System.Data.DataColumn

        Private columnr13 As Global.System.Data.DataColumn

        Private columnr14 As Global.System.Data.DataColumn

        Private columnr15 As Global.System.Data.DataColumn

        Private columnr16 As Global.System.Data.DataColumn

        Private columnr17 As Global.System.Data.DataColumn

        Private columnr18 As Global.System.Data.DataColumn

        Private columnr19 As Global.System.Data.DataColumn

        Private columnr20 As Global.System.Data.DataColumn

        Private columnPercent_Complete2 As Global.System.Data.DataColumn

        Private column_Ready_for_Work_ As Global.System.Data.DataColumn

        Private columnJob_Notes_Flag As Global.System.Data.DataColumn

        Private columnReason_for_Project_Flag As Global.System.Data.DataColumn

        Private columnContact_Notes_Flag As Global.System.Data.DataColumn

        Private columnStatus_Notes_Flag As Global.System.Data.DataColumn

        Private columnShort_Legal_Description_Flag As Global.System.Data.DataColumn

        Private columnGeneral_Job_Instructions_Flag As Global.System.Data.DataColumn

        Private columnField_Crew_Instructions_Flag As Global.System.Data.DataColumn

        Private columnEstimate_Flag As Global.System.Data.DataColumn

        Private columnSpecial_Site_Conditions_Flag As Global.System.Data.DataColumn

        Private columnDisputes_or_Encroachments_Flag As Global.System.Data.DataColumn

        Private columnPayment_Notes_Flag As Global.System.Data.DataColumn

        Private columnBilling_Cycle As Global.System.Data.DataColumn

        Private columnSite_Grid As Global.System.Data.DataColumn

        Private columnSite_Grid_2 As Global.System.Data.DataColumn

        Private columnCustom_1 As Global.System.Data.DataColumn

        Private columnCustom_2 As Global.System.Data.DataColumn

        Private columnCustom_3 As Global.System.Data.DataColumn

        Private columnCustom_4 As Global.System.Data.DataColumn

        Private columnCustom_5 As Global.System.Data.DataColumn

        Private columnCustom_6 As Global.System.Data.DataColumn

        Private columnCustom_7 As Global.System.Data.DataColumn

        Private columnCustom_8 As Global.System.Data.DataColumn

        Private columnProject_Crew_Hours_Using As Global.System.Data.DataColumn

        Private columnBilling_Status_Notes As Global.System.Data.DataColumn

        Private columnBilling_Status_Notes_Flag As Global.System.Data.DataColumn

        Private columnNextBillingDate As Global.System.Data.DataColumn

        Private columnLastBillingDate As Global.System.Data.DataColumn

        Private column_41 As Global.System.Data.DataColumn

        Private columnROSStatus As Global.System.Data.DataColumn

        Private columnROSStatusNotes As Global.System.Data.DataColumn

        Private columnTypeOfWork As Global.System.Data.DataColumn

        Private columnr21 As Global.System.Data.DataColumn

        Private columnr22 As Global.System.Data.DataColumn

        Private columnr23 As Global.System.Data.DataColumn

        Private columnr24 As Global.System.Data.DataColumn

        Private columnr25 As Global.System.Data.DataColumn

        Private columnr26 As Global.System.Data.DataColumn

        Private columnr27 As Global.System.Data.DataColumn

        Private columnr28 As Global.System.Data.DataColumn

        Private columnr29 As Global.System.Data.DataColumn

        Private columnr30 As Global.System.Data.DataColumn

        Private columnr31 As Global.System.Data.DataColumn

        Private columnr32 As Global.System.Data.DataColumn

        Private columnr33 As Global.System.Data.DataColumn

        Private columnr34 As Global.System.Data.DataColumn

        Private columnr35 As Global.System.Data.DataColumn

        Private columnr36 As Global.System.Data.DataColumn

        Private columnr37 As Global.System.Data.DataColumn

        Private columnr38 As Global.System.Data.DataColumn

        Private columnr39 As Global.System.Data.DataColumn

        Private columnr40 As Global.System.Data.DataColumn

        Private columnSpare1 As Global.System.Data.DataColumn

        Private columnSpare2 As Global.System.Data.DataColumn

        Private columnSpare3 As Global.System.Data.DataColumn

        Private columnSpare4 As Global.System.Data.DataColumn

        Private columnSpare5 As Global.System.Data.DataColumn

        Private columnSpare6 As Global.System.Data.DataColumn

        Private columnSpare7 As Global.System.Data.DataColumn

        Private columnSpare8 As Global.System.Data.DataColumn

        Private columnSpare9 As Global.System.Data.DataColumn

        Private columnSpare10 As Global.System.Data.DataColumn

        Private columnSiteLongLegalDescription As Global.System.Data.DataColumn

        Private columnROSSentDate As Global.System.Data.DataColumn

        Private columnCustom1 As Global.System.Data.DataColumn

        Private columnCustom2 As Global.System.Data.DataColumn

        Private columnCustom3 As Global.System.Data.DataColumn

        Private columnCustom4 As Global.System.Data.DataColumn

        Private columnCustom5 As Global.System.Data.DataColumn

        Private columnCustom6 As Global.System.Data.DataColumn

        Private columnCustom7 As Global.System.Data.DataColumn

        Private columnCustom8 As Global.System.Data.DataColumn

        Friend ReadOnly Property _42Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_42
            End Get
        End Property

        Friend ReadOnly Property _50Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_50
            End Get
        End Property

        Friend ReadOnly Property r1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr1
            End Get
        End Property

        Friend ReadOnly Property r2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr2
            End Get
        End Property

        Friend ReadOnly Property r3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr3
            End Get
        End Property

        Friend ReadOnly Property r4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr4
            End Get
        End Property

        Friend ReadOnly Property r5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr5
            End Get
        End Property

        Friend ReadOnly Property r6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr6
            End Get
        End Property

        Friend ReadOnly Property r7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr7
            End Get
        End Property

        Friend ReadOnly Property r8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr8
            End Get
        End Property

        Friend ReadOnly Property r9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr9
            End Get
        End Property

        Friend ReadOnly Property r10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr10
            End Get
        End Property

        Friend ReadOnly Property r11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr11
            End Get
        End Property

        Friend ReadOnly Property r12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr12
            End Get
        End Property

        Friend ReadOnly Property r13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr13
            End Get
        End Property

        Friend ReadOnly Property r14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr14
            End Get
        End Property

        Friend ReadOnly Property r15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr15
            End Get
        End Property

        Friend ReadOnly Property r16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr16
            End Get
        End Property

        Friend ReadOnly Property r17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr17
            End Get
        End Property

        Friend ReadOnly Property r18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr18
            End Get
        End Property

        Friend ReadOnly Property r19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr19
            End Get
        End Property

        Friend ReadOnly Property r20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr20
            End Get
        End Property

        Friend ReadOnly Property Percent_Complete2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercent_Complete2
            End Get
        End Property

        Friend ReadOnly Property _Ready_for_Work_Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_Ready_for_Work_
            End Get
        End Property

        Friend ReadOnly Property Job_Notes_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJob_Notes_Flag
            End Get
        End Property

        Friend ReadOnly Property Reason_for_Project_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_for_Project_Flag
            End Get
        End Property

        Friend ReadOnly Property Contact_Notes_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact_Notes_Flag
            End Get
        End Property

        Friend ReadOnly Property Status_Notes_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus_Notes_Flag
            End Get
        End Property

        Friend ReadOnly Property Short_Legal_Description_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShort_Legal_Description_Flag
            End Get
        End Property

        Friend ReadOnly Property General_Job_Instructions_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGeneral_Job_Instructions_Flag
            End Get
        End Property

        Friend ReadOnly Property Field_Crew_Instructions_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnField_Crew_Instructions_Flag
            End Get
        End Property

        Friend ReadOnly Property Estimate_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstimate_Flag
            End Get
        End Property

        Friend ReadOnly Property Special_Site_Conditions_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpecial_Site_Conditions_Flag
            End Get
        End Property

        Friend ReadOnly Property Disputes_or_Encroachments_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisputes_or_Encroachments_Flag
            End Get
        End Property

        Friend ReadOnly Property Payment_Notes_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment_Notes_Flag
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

        Friend ReadOnly Property Site_Grid_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSite_Grid_2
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

        Friend ReadOnly Property Project_Crew_Hours_UsingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProject_Crew_Hours_Using
            End Get
        End Property

        Friend ReadOnly Property Billing_Status_NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilling_Status_Notes
            End Get
        End Property

        Friend ReadOnly Property Billing_Status_Notes_FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBilling_Status_Notes_Flag
            End Get
        End Property

        Friend ReadOnly Property NextBillingDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextBillingDate
            End Get
        End Property

        Friend ReadOnly Property LastBillingDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastBillingDate
            End Get
        End Property

        Friend ReadOnly Property _41Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_41
            End Get
        End Property

        Friend ReadOnly Property ROSStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROSStatus
            End Get
        End Property

        Friend ReadOnly Property ROSStatusNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROSStatusNotes
            End Get
        End Property

        Friend ReadOnly Property TypeOfWorkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeOfWork
            End Get
        End Property

        Friend ReadOnly Property r21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr21
            End Get
        End Property

        Friend ReadOnly Property r22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr22
            End Get
        End Property

        Friend ReadOnly Property r23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr23
            End Get
        End Property

        Friend ReadOnly Property r24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr24
            End Get
        End Property

        Friend ReadOnly Property r25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr25
            End Get
        End Property

        Friend ReadOnly Property r26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr26
            End Get
        End Property

        Friend ReadOnly Property r27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr27
            End Get
        End Property

        Friend ReadOnly Property r28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr28
            End Get
        End Property

        Friend ReadOnly Property r29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr29
            End Get
        End Property

        Friend ReadOnly Property r30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr30
            End Get
        End Property

        Friend ReadOnly Property r31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr31
            End Get
        End Property

        Friend ReadOnly Property r32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr32
            End Get
        End Property

        Friend ReadOnly Property r33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr33
            End Get
        End Property

        Friend ReadOnly Property r34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr34
            End Get
        End Property

        Friend ReadOnly Property r35Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr35
            End Get
        End Property

        Friend ReadOnly Property r36Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr36
            End Get
        End Property

        Friend ReadOnly Property r37Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr37
            End Get
        End Property

        Friend ReadOnly Property r38Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr38
            End Get
        End Property

        Friend ReadOnly Property r39Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr39
            End Get
        End Property

        Friend ReadOnly Property r40Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnr40
            End Get
        End Property

        Friend ReadOnly Property Spare1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare1
            End Get
        End Property

        Friend ReadOnly Property Spare2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare2
            End Get
        End Property

        Friend ReadOnly Property Spare3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare3
            End Get
        End Property

        Friend ReadOnly Property Spare4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare4
            End Get
        End Property

        Friend ReadOnly Property Spare5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare5
            End Get
        End Property

        Friend ReadOnly Property Spare6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare6
            End Get
        End Property

        Friend ReadOnly Property Spare7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare7
            End Get
        End Property

        Friend ReadOnly Property Spare8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare8
            End Get
        End Property

        Friend ReadOnly Property Spare9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare9
            End Get
        End Property

        Friend ReadOnly Property Spare10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpare10
            End Get
        End Property

        Friend ReadOnly Property SiteLongLegalDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteLongLegalDescription
            End Get
        End Property

        Friend ReadOnly Property ROSSentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROSSentDate
            End Get
        End Property

        Friend ReadOnly Property Custom1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom1
            End Get
        End Property

        Friend ReadOnly Property Custom2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom2
            End Get
        End Property

        Friend ReadOnly Property Custom3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom3
            End Get
        End Property

        Friend ReadOnly Property Custom4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom4
            End Get
        End Property

        Friend ReadOnly Property Custom5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom5
            End Get
        End Property

        Friend ReadOnly Property Custom6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom6
            End Get
        End Property

        Friend ReadOnly Property Custom7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom7
            End Get
        End Property

        Friend ReadOnly Property Custom8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom8
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As tblProjectsRow
            Get
                Return CType(Me.Rows(index), tblProjectsRow)
            End Get
        End Property

        Public Overloads Sub AddtblProjectsRow(ByVal row As tblProjectsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddtblProjectsRow(ByVal Project_Name As String, ByVal Project_Referance As String, ByVal _Contract_ As Boolean, ByVal _PO_ As String, ByVal _Geo_ As Boolean, ByVal Assessed_Value As String, ByVal Lot_Size As String, ByVal Lot_Size_Type As String, ByVal Business_Name As String, ByVal Business_Type As String, ByVal Title As String, ByVal Initial_Contact_Name As Integer, ByVal Initial_Contact_Date As Date, ByVal Go_Date As Date, ByVal Scheduled_Date As Date, ByVal Office_Due_Date As Date, ByVal Required_Due_Date As Date, ByVal Current_Status As Integer, ByVal Status_Notes As String, ByVal Projected_Field_Manhours As Integer, ByVal Projected_Office_Manhours As Integer, ByVal Total_Field_Crew_Hours_Billed As Integer, ByVal Total_Office_Manhours_Billed As Integer, ByVal Job_Description As String, ByVal Estimate As String, ByVal Price As Decimal, ByVal Billing_Status As Integer, ByVal Project_ManagerID As Integer, ByVal Party_ChiefID As Integer, ByVal Survey_Type As Integer, ByVal _Schedule_Office_ As Boolean, ByVal Line_Stake_Details As String, ByVal ___of_Line_Stakes As Integer, ByVal Corner_Stake_Details As String, ByVal ___of_Stake_Corners As Integer, ByVal Includes_Record_of_Survey As Boolean, ByVal Record_of_Survey_Complete As Boolean, ByVal Requires_Field_Work As Boolean, ByVal Field_Work_Complete As Boolean, ByVal Requires_Office_Work As Boolean, ByVal Office_Work_Complete As Boolean, ByVal Legal_Description As Boolean, ByVal _Legal_Received_ As Boolean, ByVal Percent_Complete As Double, ByVal Priority As Integer, ByVal Job_Notes As String, ByVal Call_Back_Date As Date, ByVal Site_Address As String, ByVal Site_City As String, ByVal Site_County As Integer, ByVal Site_State As String, ByVal Site_Zip As String, ByVal Site_Area As Integer, ByVal Site_Thomas_Guide As String, ByVal Site_Cross_Reference As String, ByVal Site_Plat_Name As String, ByVal _Site_Lot__ As String, ByVal _Site_Block__ As String, ByVal Site_Volume As String, ByVal Site_Page As String, ByVal _Site_1st_1_4 As Integer, ByVal _Site_2nd_1_4 As Integer, ByVal Site_Section As Integer, ByVal Site_Township As Integer, ByVal Site_Range As Integer, ByVal _Site_1st_1_4_2 As Integer, ByVal _Site_2nd_1_4_2 As Integer, ByVal Site_Section_2 As Integer, ByVal Site_Township_2 As Integer, ByVal Site_Range_2 As Integer, ByVal _Site_Tax__ As String, ByVal Site_Legal_Description As String, ByVal _Site_Brush_ As String, ByVal _Site_Trees_ As String, ByVal _Site_Slope_ As String, ByVal _Site_Wetlands_ As String, ByVal _Site_Access_ As String, ByVal _Site_Improvements_ As String, ByVal Site_Special_Conditions As String, ByVal _Site_Disputes_Encroachments_ As String, ByVal Reason_for_Survey As String, ByVal Info_Notes As String, ByVal _Hourly_Billing_ As Boolean, ByVal Payment_Plan As String, ByVal Authorization As String, ByVal Authorization_Date As Date, ByVal _Can_Client_Send_Deed_ As String, ByVal _Told_of__50_Cancellation_Fee_ As Boolean, ByVal Payment_Notes As String, ByVal Property_Owner As Boolean, ByVal Jurisdiction As Integer, ByVal Not_to_Exceed As Decimal, ByVal Hourly_Deposit As Decimal, ByVal contact1 As Integer, ByVal FieldCrewInstructions As String, ByVal SpecificJobInstructions As String, ByVal __ofLots As Integer, ByVal _DepositPaid_ As Boolean, ByVal _ContractSigned_ As Boolean, ByVal _Tentative_ As Boolean, ByVal _PickupContract_ As Boolean, ByVal _PickupDeposit_ As Boolean, ByVal _CanNotMove_ As Boolean, ByVal ScheduleNotes As String, ByVal FlagForNotes As Boolean, ByVal CallClient As Boolean, ByVal CallClient2 As Boolean, ByVal PickupLegal As Boolean, ByVal _PaymentArrangements_ As Boolean, ByVal _ContractArrangements_ As Boolean, ByVal Field0Check As Boolean, ByVal Field1 As String, ByVal Field1Check As Boolean, ByVal Field2 As String, ByVal Field2Check As Boolean, ByVal Field3 As String, ByVal Field3Check As Boolean, ByVal Field4 As String, ByVal Field4Check As Boolean, ByVal _JobSetup_ As Boolean, ByVal _GaveROSRequirements_ As Boolean, ByVal ROSType As String, ByVal Date_Sent As Date, ByVal Date_Received As Date, ByVal ROS_Paid As Boolean, ByVal Comments As String, ByVal Sent_Back As Date, ByVal Received_Back As Date, ByVal Paid_Daldania As Date, ByVal ROSCost As Decimal, ByVal _NotesAddressed_ As Boolean, ByVal _1 As String, ByVal _2 As String, ByVal _3 As String, ByVal _4 As String, ByVal _11 As String, ByVal _42 As Boolean, ByVal _50 As Boolean, ByVal r1 As Decimal, ByVal r2 As Decimal, ByVal r3 As Decimal, ByVal r4 As Decimal, ByVal r5 As Decimal, ByVal r6 As Decimal, ByVal r7 As Decimal, ByVal r8 As Decimal, ByVal r9 As Decimal, ByVal r10 As Decimal, ByVal r11 As Decimal, ByVal r12 As Decimal, ByVal r13 As Decimal, ByVal r14 As Decimal, ByVal r15 As Decimal, ByVal r16 As Decimal, ByVal r17 As Decimal, ByVal r18 As Decimal, ByVal r19 As Decimal, ByVal r20 As Decimal, ByVal Percent_Complete2 As Double, ByVal _Ready_for_Work_ As Boolean, ByVal Job_Notes_Flag As Boolean, ByVal Reason_for_Project_Flag As Boolean, ByVal Contact_Notes_Flag As Boolean, ByVal Status_Notes_Flag As Boolean, ByVal Short_Legal_Description_Flag As Boolean, ByVal General_Job_Instructions_Flag As Boolean, ByVal Field_Crew_Instructions_Flag As Boolean, ByVal Estimate_Flag As Boolean, ByVal Special_Site_Conditions_Flag As Boolean, ByVal Disputes_or_Encroachments_Flag As Boolean, ByVal Payment_Notes_Flag As Boolean, ByVal Billing_Cycle As Integer, ByVal Site_Grid As Integer, ByVal Site_Grid_2 As Integer, ByVal Custom_1 As String, ByVal Custom_2 As String, ByVal Custom_3 As String, ByVal Custom_4 As String, ByVal Custom_5 As String, ByVal Custom_6 As String, ByVal Custom_7 As String, ByVal Custom_8 As String, ByVal Project_Crew_Hours_Using As Integer, ByVal Billing_Status_Notes As String, ByVal Billing_Status_Notes_Flag As Boolean, ByVal NextBillingDate As Date, ByVal LastBillingDate As Date, ByVal _41 As Boolean, ByVal ROSStatus As String, ByVal ROSStatusNotes As String, ByVal TypeOfWork As Integer, ByVal r21 As Decimal, ByVal r22 As Decimal, ByVal r23 As Decimal, ByVal r24 As Decimal, ByVal r25 As Decimal, ByVal r26 As Decimal, ByVal r27 As Decimal, ByVal r28 As Decimal, ByVal r29 As Decimal, ByVal r30 As Decimal, ByVal r31 As Decimal, ByVal r32 As Decimal, ByVal r33 As Decimal, ByVal r34 As Decimal, ByVal r35 As Decimal, ByVal r36 As Decimal, ByVal r37 As Decimal, ByVal r38 As Decimal, ByVal r39 As Decimal, ByVal r40 As Decimal, ByVal Spare1 As String, ByVal Spare2 As String, ByVal Spare3 As String, ByVal Spare4 As String, ByVal Spare5 As String, ByVal Spare6 As String, ByVal Spare7 As String, ByVal Spare8 As String, ByVal Spare9 As String, ByVal Spare10 As String, ByVal SiteLongLegalDescription As String, ByVal ROSSentDate As Date, ByVal Custom1 As String, ByVal Custom2 As String, ByVal Custom3 As String, ByVal Custom4 As String, ByVal Custom5 As String, ByVal Custom6 As String, ByVal Custom7 As String, ByVal Custom8 As String) As tblProjectsRow
            Dim rowtblProjectsRow As tblProjectsRow = CType(Me.NewRow, tblProjectsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Project_Name, Project_Referance, _Contract_, _PO_, _Geo_, Assessed_Value, Lot_Size, Lot_Size_Type, Business_Name, Business_Type, Title, Initial_Contact_Name, Initial_Contact_Date, Go_Date, Scheduled_Date, Office_Due_Date, Required_Due_Date, Current_Status, Status_Notes, Projected_Field_Manhours, Projected_Office_Manhours, Total_Field_Crew_Hours_Billed, Total_Office_Manhours_Billed, Job_Description, Estimate, Price, Billing_Status, Project_ManagerID, Party_ChiefID, Survey_Type, _Schedule_Office_, Line_Stake_Details, ___of_Line_Stakes, Corner_Stake_Details, ___of_Stake_Corners, Includes_Record_of_Survey, Record_of_Survey_Complete, Requires_Field_Work, Field_Work_Complete, Requires_Office_Work, Office_Work_Complete, Legal_Description, _Legal_Received_, Percent_Complete, Priority, Job_Notes, Call_Back_Date, Site_Address, Site_City, Site_County, Site_State, Site_Zip, Site_Area, Site_Thomas_Guide, Site_Cross_Reference, Site_Plat_Name, _Site_Lot__, _Site_Block__, Site_Volume, Site_Page, _Site_1st_1_4, _Site_2nd_1_4, Site_Section, Site_Township, Site_Range, _Site_1st_1_4_2, _Site_2nd_1_4_2, Site_Section_2, Site_Township_2, Site_Range_2, _Site_Tax__, Site_Legal_Description, _Site_Brush_, _Site_Trees_, _Site_Slope_, _Site_Wetlands_, _Site_Access_, _Site_Improvements_, Site_Special_Conditions, _Site_Disputes_Encroachments_, Reason_for_Survey, Info_Notes, _Hourly_Billing_, Payment_Plan, Authorization, Authorization_Date, _Can_Client_Send_Deed_, _Told_of__50_Cancellation_Fee_, Payment_Notes, Property_Owner, Jurisdiction, Not_to_Exceed, Hourly_Deposit, contact1, FieldCrewInstructions, SpecificJobInstructions, __ofLots, _DepositPaid_, _ContractSigned_, _Tentative_, _PickupContract_, _PickupDeposit_, _CanNotMove_, ScheduleNotes, FlagForNotes, CallClient, CallClient2, PickupLegal, _PaymentArrangements_, _ContractArrangements_, Field0Check, Field1, Field1Check, Field2, Field2Check, Field3, Field3Check, Field4, Field4Check, _JobSetup_, _GaveROSRequirements_, ROSType, Date_Sent, Date_Received, ROS_Paid, Comments, Sent_Back, Received_Back, Paid_Daldania, ROSCost, _NotesAddressed_, _1, _2, _3, _4, _11, _42, _50, r1, r2, r3, r4, r5, r6, r7, r8, r9, r10, r11, r12, r13, r14, r15, r16, r17, r18, r19, r20, Percent_Complete2, _Ready_for_Work_, Job_Notes_Flag, Reason_for_Project_Flag, Contact_Notes_Flag, Status_Notes_Flag, Short_Legal_Description_Flag, General_Job_Instructions_Flag, Field_Crew_Instructions_Flag, Estimate_Flag, Special_Site_Conditions_Flag, Disputes_or_Encroachments_Flag, Payment_Notes_Flag, Billing_Cycle, Site_Grid, Site_Grid_2, Custom_1, Custom_2, Custom_3, Custom_4, Custom_5, Custom_6, Custom_7, Custom_8, Project_Crew_Hours_Using, Billing_Status_Notes, Billing_Status_Notes_Flag, NextBillingDate, LastBillingDate, _41, ROSStatus, ROSStatusNotes, TypeOfWork, r21, r22, r23, r24, r25, r26, r27, r28, r29, r30, r31, r32, r33, r34, r35, r36, r37, r38, r39, r40, Spare1, Spare2, Spare3, Spare4, Spare5, Spare6, Spare7, Spare8, Spare9, Spare10, SiteLongLegalDescription, ROSSentDate, Custom1, Custom2, Custom3, Custom4, Custom5, Custom6, Custom7, Custom8}
            rowtblProjectsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblProjectsRow)
            Return rowtblProjectsRow
        End Function

        Public Function FindByProjectID(ByVal ProjectID As Integer) As tblProjectsRow
            Return CType(Me.Rows.Find(New Object() {ProjectID}), tblProjectsRow)
        End Function

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblProjectsDataTable = CType(MyBase.Clone, tblProjectsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblProjectsDataTable
        End Function

    End Class

End Class
