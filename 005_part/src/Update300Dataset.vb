Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet

    Partial Public Class tblProjectsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each field caches one DataColumn of this table, so rows and table code can reach a
        ''' column without looking up its name each time. Only InitVars fills these fields. Until it
        ''' runs, and for any name it cannot find, the field holds Nothing.
        ''' </summary>
        Private columnProjectID As Global.System.Data.DataColumn

        ''' <summary>
        ''' Caches the "Project Name" column. A space in a column name becomes an underscore in the
        ''' field name, but a name made only of letters, digits and spaces gets no extra underscore
        ''' after "column". Compare column_Contract_, which has one because of its "?".
        ''' </summary>
        Private columnProject_Name As Global.System.Data.DataColumn

        ''' <summary>
        ''' The field keeps the spelling "Referance" because the column string in InitVars uses it.
        ''' Correcting only the field name changes nothing at run time. Correcting only the string
        ''' makes the lookup miss unless the column itself is renamed too.
        ''' </summary>
        Private columnProject_Referance As Global.System.Data.DataColumn

        ''' <summary>
        ''' Each field name is the column name with the characters that are not allowed in an
        ''' identifier turned into underscores. "Contract?" becomes column_Contract_. When tracing a
        ''' value, search for the column string in InitVars rather than the field name.
        ''' </summary>
        Private column_Contract_ As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "PO#". The leading underscore marks a name with a character other than a letter,
        ''' digit or space. The trailing underscore stands for the "#". That gives column_ + PO + _.
        ''' </summary>
        Private column_PO_ As Global.System.Data.DataColumn

        Private column_Geo_ As Global.System.Data.DataColumn

        Private columnAssessed_Value As Global.System.Data.DataColumn

        Private columnLot_Size As Global.System.Data.DataColumn

        Private columnLot_Size_Type As Global.System.Data.DataColumn

        Private columnBusiness_Name As Global.System.Data.DataColumn

        Private columnBusiness_Type As Global.System.Data.DataColumn

        Private columnTitle As Global.System.Data.DataColumn

        Private columnInitial_Contact_Name As Global.System.Data.DataColumn

        ''' <summary>
        ''' Each field holds only the DataColumn reference. The type of the value stored in the rows
        ''' comes from that column's DataType, which is set wherever the Columns collection is
        ''' built, not here.
        ''' </summary>
        Private columnInitial_Contact_Date As Global.System.Data.DataColumn

        Private columnGo_Date As Global.System.Data.DataColumn

        Private columnScheduled_Date As Global.System.Data.DataColumn

        Private columnOffice_Due_Date As Global.System.Data.DataColumn

        Private columnRequired_Due_Date As Global.System.Data.DataColumn

        Private columnCurrent_Status As Global.System.Data.DataColumn

        Private columnStatus_Notes As Global.System.Data.DataColumn

        Private columnProjected_Field_Manhours As Global.System.Data.DataColumn

        Private columnProjected_Office_Manhours As Global.System.Data.DataColumn

        Private columnTotal_Field_Crew_Hours_Billed As Global.System.Data.DataColumn

        Private columnTotal_Office_Manhours_Billed As Global.System.Data.DataColumn

        Private columnJob_Description As Global.System.Data.DataColumn

        Private columnEstimate As Global.System.Data.DataColumn

        Private columnPrice As Global.System.Data.DataColumn

        Private columnBilling_Status As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "Project ManagerID". Only the space becomes an underscore, so "ManagerID" stays
        ''' joined, exactly as in the column name.
        ''' </summary>
        Private columnProject_ManagerID As Global.System.Data.DataColumn

        Private columnParty_ChiefID As Global.System.Data.DataColumn

        Private columnSurvey_Type As Global.System.Data.DataColumn

        Private column_Schedule_Office_ As Global.System.Data.DataColumn

        Private columnLine_Stake_Details As Global.System.Data.DataColumn

        ''' <summary>
        ''' This field reads "# of Line Stakes", and its run of underscores stands for the "#" and
        ''' the spaces. column__ofLots reads the separate column "#ofLots", so fields that look
        ''' alike can still point at different columns.
        ''' </summary>
        Private column___of_Line_Stakes As Global.System.Data.DataColumn

        Private columnCorner_Stake_Details As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "# of Stake Corners", a different column from "Corner Stake Details" just above
        ''' it, even though both concern corner stakes. Each has its own lookup.
        ''' </summary>
        Private column___of_Stake_Corners As Global.System.Data.DataColumn

        Private columnIncludes_Record_of_Survey As Global.System.Data.DataColumn

        Private columnRecord_of_Survey_Complete As Global.System.Data.DataColumn

        Private columnRequires_Field_Work As Global.System.Data.DataColumn

        Private columnField_Work_Complete As Global.System.Data.DataColumn

        Private columnRequires_Office_Work As Global.System.Data.DataColumn

        Private columnOffice_Work_Complete As Global.System.Data.DataColumn

        Private columnLegal_Description As Global.System.Data.DataColumn

        Private column_Legal_Received_ As Global.System.Data.DataColumn

        Private columnPercent_Complete As Global.System.Data.DataColumn

        Private columnPriority As Global.System.Data.DataColumn

        Private columnJob_Notes As Global.System.Data.DataColumn

        Private columnCall_Back_Date As Global.System.Data.DataColumn

        Private columnSite_Address As Global.System.Data.DataColumn

        Private columnSite_City As Global.System.Data.DataColumn

        Private columnSite_County As Global.System.Data.DataColumn

        Private columnSite_State As Global.System.Data.DataColumn

        Private columnSite_Zip As Global.System.Data.DataColumn

        Private columnSite_Area As Global.System.Data.DataColumn

        Private columnSite_Thomas_Guide As Global.System.Data.DataColumn

        Private columnSite_Cross_Reference As Global.System.Data.DataColumn

        Private columnSite_Plat_Name As Global.System.Data.DataColumn

        ''' <summary>
        ''' Worked example of the naming rule. "Site Lot #" gets the leading underscore for its "#",
        ''' then Site_Lot, then one underscore for the space and one for the "#". The result is
        ''' column_Site_Lot__.
        ''' </summary>
        Private column_Site_Lot__ As Global.System.Data.DataColumn

        Private column_Site_Block__ As Global.System.Data.DataColumn

        Private columnSite_Volume As Global.System.Data.DataColumn

        Private columnSite_Page As Global.System.Data.DataColumn

        ''' <summary>
        ''' Here "1/4" in the column name is written "1_4" in the field name, so column_Site_1st_1_4
        ''' reads "Site 1st 1/4".
        ''' </summary>
        Private column_Site_1st_1_4 As Global.System.Data.DataColumn

        Private column_Site_2nd_1_4 As Global.System.Data.DataColumn

        Private columnSite_Section As Global.System.Data.DataColumn

        Private columnSite_Township As Global.System.Data.DataColumn

        Private columnSite_Range As Global.System.Data.DataColumn

        ''' <summary>
        ''' The "_2" fields read the "_2" columns, a second set of quarter, section, township and
        ''' range values kept alongside the first. Each set is looked up on its own, so a change to
        ''' one set does not touch the other.
        ''' </summary>
        Private column_Site_1st_1_4_2 As Global.System.Data.DataColumn

        Private column_Site_2nd_1_4_2 As Global.System.Data.DataColumn

        Private columnSite_Section_2 As Global.System.Data.DataColumn

        Private columnSite_Township_2 As Global.System.Data.DataColumn

        Private columnSite_Range_2 As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "Site Tax #". It follows the same rule as column_Site_Lot__, so the double
        ''' underscore at the end stands for " #", not for an empty part of the name.
        ''' </summary>
        Private column_Site_Tax__ As Global.System.Data.DataColumn

        Private columnSite_Legal_Description As Global.System.Data.DataColumn

        Private column_Site_Brush_ As Global.System.Data.DataColumn

        Private column_Site_Trees_ As Global.System.Data.DataColumn

        Private column_Site_Slope_ As Global.System.Data.DataColumn

        Private column_Site_Wetlands_ As Global.System.Data.DataColumn

        Private column_Site_Access_ As Global.System.Data.DataColumn

        Private column_Site_Improvements_ As Global.System.Data.DataColumn

        Private columnSite_Special_Conditions As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "Site Disputes/Encroachments?". The "/" and the "?" each become an underscore, and
        ''' the leading underscore marks that the name has such characters.
        ''' </summary>
        Private column_Site_Disputes_Encroachments_ As Global.System.Data.DataColumn

        Private columnReason_for_Survey As Global.System.Data.DataColumn

        Private columnInfo_Notes As Global.System.Data.DataColumn

        Private column_Hourly_Billing_ As Global.System.Data.DataColumn

        Private columnPayment_Plan As Global.System.Data.DataColumn

        Private columnAuthorization As Global.System.Data.DataColumn

        Private columnAuthorization_Date As Global.System.Data.DataColumn

        Private column_Can_Client_Send_Deed_ As Global.System.Data.DataColumn

        ''' <summary>
        ''' The "$" also becomes an underscore, so this field reads "Told of $50 Cancellation Fee?".
        ''' The 50 is part of the column name, not a stored amount.
        ''' </summary>
        Private column_Told_of__50_Cancellation_Fee_ As Global.System.Data.DataColumn

        Private columnPayment_Notes As Global.System.Data.DataColumn

        Private columnProperty_Owner As Global.System.Data.DataColumn

        Private columnJurisdiction As Global.System.Data.DataColumn

        Private columnNot_to_Exceed As Global.System.Data.DataColumn

        Private columnHourly_Deposit As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "contact1". The lower-case first letter is kept because the field name follows the
        ''' column string, which begins in lower case.
        ''' </summary>
        Private columncontact1 As Global.System.Data.DataColumn

        Private columnFieldCrewInstructions As Global.System.Data.DataColumn

        Private columnSpecificJobInstructions As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "#ofLots". The leading underscore plus one underscore for the "#" give two.
        ''' Compare three in column___of_Line_Stakes, where "# of" also has a space.
        ''' </summary>
        Private column__ofLots As Global.System.Data.DataColumn

        Private column_DepositPaid_ As Global.System.Data.DataColumn

        Private column_ContractSigned_ As Global.System.Data.DataColumn

        Private column_Tentative_ As Global.System.Data.DataColumn

        Private column_PickupContract_ As Global.System.Data.DataColumn

        Private column_PickupDeposit_ As Global.System.Data.DataColumn

        Private column_CanNotMove_ As Global.System.Data.DataColumn

        Private columnScheduleNotes As Global.System.Data.DataColumn

        Private columnFlagForNotes As Global.System.Data.DataColumn

        Private columnCallClient As Global.System.Data.DataColumn

        Private columnCallClient2 As Global.System.Data.DataColumn

        Private columnPickupLegal As Global.System.Data.DataColumn

        Private column_PaymentArrangements_ As Global.System.Data.DataColumn

        Private column_ContractArrangements_ As Global.System.Data.DataColumn

        ''' <summary>
        ''' Field0Check is bound on its own. Field1 to Field4 are each followed by a matching Check
        ''' field, and every one of these is a separate name lookup, so no field depends on its
        ''' neighbour.
        ''' </summary>
        Private columnField0Check As Global.System.Data.DataColumn

        Private columnField1 As Global.System.Data.DataColumn

        Private columnField1Check As Global.System.Data.DataColumn

        Private columnField2 As Global.System.Data.DataColumn

        Private columnField2Check As Global.System.Data.DataColumn

        Private columnField3 As Global.System.Data.DataColumn

        Private columnField3Check As Global.System.Data.DataColumn

        Private columnField4 As Global.System.Data.DataColumn

        Private columnField4Check As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "JobSetup?". This block of "?" columns has no spaces in its names, so the only
        ''' underscores are the leading marker and the one standing for the "?".
        ''' </summary>
        Private column_JobSetup_ As Global.System.Data.DataColumn

        Private column_GaveROSRequirements_ As Global.System.Data.DataColumn

        ''' <summary>
        ''' ROSType is a separate column from ROSStatus, ROSStatusNotes and ROSSentDate, which
        ''' InitVars binds further down. Related names do not share a column.
        ''' </summary>
        Private columnROSType As Global.System.Data.DataColumn

        ''' <summary>
        ''' "Date Sent" and "Date Received" are distinct from "ROSSentDate" bound later. Writing
        ''' through one field leaves the others unchanged.
        ''' </summary>
        Private columnDate_Sent As Global.System.Data.DataColumn

        Private columnDate_Received As Global.System.Data.DataColumn

        Private columnROS_Paid As Global.System.Data.DataColumn

        Private columnComments As Global.System.Data.DataColumn

        ''' <summary>
        ''' "Sent Back" and "Received Back" are their own columns, looked up by these exact strings
        ''' with the space kept.
        ''' </summary>
        Private columnSent_Back As Global.System.Data.DataColumn

        Private columnReceived_Back As Global.System.Data.DataColumn

        Private columnPaid_Barry As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads "ROSCost". Since the name has no spaces or symbols, the field name is just
        ''' "column" followed by the column name.
        ''' </summary>
        Private columnROSCost As Global.System.Data.DataColumn

        Private column_NotesAddressed_ As Global.System.Data.DataColumn

        ''' <summary>
        ''' These fields are bound to columns whose names are only digits. The digits are names, not
        ''' positions in the table.
        ''' </summary>
        Private column_1 As Global.System.Data.DataColumn

        ''' <summary>
        ''' Like column_1, this reads the column whose name is the text "2". It has nothing to do
        ''' with where that column sits in the table.
        ''' </summary>
        Private column_2 As Global.System.Data.DataColumn

        Private column_3 As Global.System.Data.DataColumn

        Private column_4 As Global.System.Data.DataColumn

        ''' <summary>
        ''' Reads the column named "11". It is a single name, not columns "1" and "1", which makes
        ''' it a separate column from column_1.
        ''' </summary>
        Private column_11 As Global.System.Data.DataColumn

        ''' <summary>
        ''' InitVars points every cached field at the column with the matching name in the current
        ''' Columns collection. It must run again whenever that collection gets new DataColumn
        ''' objects. Otherwise the fields keep references to columns that are no longer in the
        ''' table, and values set through them never reach the rows. Each statement is an
        ''' independent lookup, so their order does not matter.
        ''' </summary>
        Friend Sub InitVars()
            ' Columns(name) returns Nothing instead of raising an error when no column has that
            ' name. A missing or renamed column therefore leaves its field Nothing, and the
            ' failure shows up only later, where the field is used.
            Me.columnProjectID = MyBase.Columns("ProjectID")
            ' Each statement copies one reference out of the base class's Columns collection into
            ' a field. Reading a field later skips the name search that Columns(name) would do
            ' every time.
            Me.columnProject_Name = MyBase.Columns("Project Name")
            ' The lookup string must match the column name character for character, including the
            ' "Referance" spelling. A corrected spelling here would find no column.
            Me.columnProject_Referance = MyBase.Columns("Project Referance")
            ' The "?" is part of the column's name string. Leaving it out would look for a
            ' different name, and the field would be left Nothing.
            Me.column_Contract_ = MyBase.Columns("Contract?")
            Me.column_PO_ = MyBase.Columns("PO#")
            Me.column_Geo_ = MyBase.Columns("Geo?")
            Me.columnAssessed_Value = MyBase.Columns("Assessed Value")
            Me.columnLot_Size = MyBase.Columns("Lot Size")
            Me.columnLot_Size_Type = MyBase.Columns("Lot Size Type")
            Me.columnBusiness_Name = MyBase.Columns("Business Name")
            Me.columnBusiness_Type = MyBase.Columns("Business Type")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnInitial_Contact_Name = MyBase.Columns("Initial Contact Name")
            Me.columnInitial_Contact_Date = MyBase.Columns("Initial Contact Date")
            ' "Go Date", "Scheduled Date", "Office Due Date" and "Required Due Date" are four
            ' separate columns, each with its own lookup.
            Me.columnGo_Date = MyBase.Columns("Go Date")
            Me.columnScheduled_Date = MyBase.Columns("Scheduled Date")
            Me.columnOffice_Due_Date = MyBase.Columns("Office Due Date")
            Me.columnRequired_Due_Date = MyBase.Columns("Required Due Date")
            Me.columnCurrent_Status = MyBase.Columns("Current Status")
            Me.columnStatus_Notes = MyBase.Columns("Status Notes")
            Me.columnProjected_Field_Manhours = MyBase.Columns("Projected Field Manhours")
            Me.columnProjected_Office_Manhours = MyBase.Columns("Projected Office Manhours")
            Me.columnTotal_Field_Crew_Hours_Billed = MyBase.Columns("Total Field Crew Hours Billed")
            Me.columnTotal_Office_Manhours_Billed = MyBase.Columns("Total Office Manhours Billed")
            Me.columnJob_Description = MyBase.Columns("Job Description")
            Me.columnEstimate = MyBase.Columns("Estimate")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnBilling_Status = MyBase.Columns("Billing Status")
            Me.columnProject_ManagerID = MyBase.Columns("Project ManagerID")
            Me.columnParty_ChiefID = MyBase.Columns("Party ChiefID")
            Me.columnSurvey_Type = MyBase.Columns("Survey Type")
            Me.column_Schedule_Office_ = MyBase.Columns("Schedule Office?")
            Me.columnLine_Stake_Details = MyBase.Columns("Line Stake Details")
            ' The "#" and the spaces stay in the string. Only the field name replaces them with
            ' underscores.
            Me.column___of_Line_Stakes = MyBase.Columns("# of Line Stakes")
            Me.columnCorner_Stake_Details = MyBase.Columns("Corner Stake Details")
            Me.column___of_Stake_Corners = MyBase.Columns("# of Stake Corners")
            Me.columnIncludes_Record_of_Survey = MyBase.Columns("Includes Record of Survey")
            Me.columnRecord_of_Survey_Complete = MyBase.Columns("Record of Survey Complete")
            Me.columnRequires_Field_Work = MyBase.Columns("Requires Field Work")
            Me.columnField_Work_Complete = MyBase.Columns("Field Work Complete")
            Me.columnRequires_Office_Work = MyBase.Columns("Requires Office Work")
            Me.columnOffice_Work_Complete = MyBase.Columns("Office Work Complete")
            Me.columnLegal_Description = MyBase.Columns("Legal Description")
            Me.column_Legal_Received_ = MyBase.Columns("Legal Received?")
            ' Binds "Percent Complete". The look-alike "Percent Complete2" is bound later to a
            ' separate field.
            Me.columnPercent_Complete = MyBase.Columns("Percent Complete")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnJob_Notes = MyBase.Columns("Job Notes")
            Me.columnCall_Back_Date = MyBase.Columns("Call Back Date")
            Me.columnSite_Address = MyBase.Columns("Site Address")
            Me.columnSite_City = MyBase.Columns("Site City")
            Me.columnSite_County = MyBase.Columns("Site County")
            Me.columnSite_State = MyBase.Columns("Site State")
            Me.columnSite_Zip = MyBase.Columns("Site Zip")
            Me.columnSite_Area = MyBase.Columns("Site Area")
            Me.columnSite_Thomas_Guide = MyBase.Columns("Site Thomas Guide")
            Me.columnSite_Cross_Reference = MyBase.Columns("Site Cross Reference")
            Me.columnSite_Plat_Name = MyBase.Columns("Site Plat Name")
            ' The string ends with " #". Writing "Site Lot" without it would look up a different
            ' name.
            Me.column_Site_Lot__ = MyBase.Columns("Site Lot #")
            Me.column_Site_Block__ = MyBase.Columns("Site Block #")
            Me.columnSite_Volume = MyBase.Columns("Site Volume")
            Me.columnSite_Page = MyBase.Columns("Site Page")
            ' The "/" is part of the name string. It is not a path or a division, only characters
            ' matched against the column name.
            Me.column_Site_1st_1_4 = MyBase.Columns("Site 1st 1/4")
            Me.column_Site_2nd_1_4 = MyBase.Columns("Site 2nd 1/4")
            Me.columnSite_Section = MyBase.Columns("Site Section")
            Me.columnSite_Township = MyBase.Columns("Site Township")
            Me.columnSite_Range = MyBase.Columns("Site Range")
            ' The "_2" here is literally in the column's name. So "Site 1st 1/4_2" and "Site 1st
            ' 1/4" are two columns, and each field follows its own.
            Me.column_Site_1st_1_4_2 = MyBase.Columns("Site 1st 1/4_2")
            Me.column_Site_2nd_1_4_2 = MyBase.Columns("Site 2nd 1/4_2")
            Me.columnSite_Section_2 = MyBase.Columns("Site Section_2")
            Me.columnSite_Township_2 = MyBase.Columns("Site Township_2")
            Me.columnSite_Range_2 = MyBase.Columns("Site Range_2")
            Me.column_Site_Tax__ = MyBase.Columns("Site Tax #")
            Me.columnSite_Legal_Description = MyBase.Columns("Site Legal Description")
            Me.column_Site_Brush_ = MyBase.Columns("Site Brush?")
            Me.column_Site_Trees_ = MyBase.Columns("Site Trees?")
            Me.column_Site_Slope_ = MyBase.Columns("Site Slope?")
            Me.column_Site_Wetlands_ = MyBase.Columns("Site Wetlands?")
            Me.column_Site_Access_ = MyBase.Columns("Site Access?")
            Me.column_Site_Improvements_ = MyBase.Columns("Site Improvements?")
            Me.columnSite_Special_Conditions = MyBase.Columns("Site Special Conditions")
            ' The "/" and the "?" must both appear in the string for this column to be found.
            Me.column_Site_Disputes_Encroachments_ = MyBase.Columns("Site Disputes/Encroachments?")
            Me.columnReason_for_Survey = MyBase.Columns("Reason for Survey")
            Me.columnInfo_Notes = MyBase.Columns("Info Notes")
            Me.column_Hourly_Billing_ = MyBase.Columns("Hourly Billing?")
            Me.columnPayment_Plan = MyBase.Columns("Payment Plan")
            Me.columnAuthorization = MyBase.Columns("Authorization")
            Me.columnAuthorization_Date = MyBase.Columns("Authorization Date")
            Me.column_Can_Client_Send_Deed_ = MyBase.Columns("Can Client Send Deed?")
            ' The "$50" is matched as plain characters within the column name string.
            Me.column_Told_of__50_Cancellation_Fee_ = MyBase.Columns("Told of $50 Cancellation Fee?")
            Me.columnPayment_Notes = MyBase.Columns("Payment Notes")
            Me.columnProperty_Owner = MyBase.Columns("Property Owner")
            Me.columnJurisdiction = MyBase.Columns("Jurisdiction")
            Me.columnNot_to_Exceed = MyBase.Columns("Not to Exceed")
            Me.columnHourly_Deposit = MyBase.Columns("Hourly Deposit")
            ' The string starts with a lower-case "c", matching the way the column is named. The
            ' field name copies that spelling.
            Me.columncontact1 = MyBase.Columns("contact1")
            Me.columnFieldCrewInstructions = MyBase.Columns("FieldCrewInstructions")
            Me.columnSpecificJobInstructions = MyBase.Columns("SpecificJobInstructions")
            ' "#ofLots" has no spaces, unlike "# of Line Stakes". The two strings name different
            ' columns and must not be swapped.
            Me.column__ofLots = MyBase.Columns("#ofLots")
            Me.column_DepositPaid_ = MyBase.Columns("DepositPaid?")
            Me.column_ContractSigned_ = MyBase.Columns("ContractSigned?")
            Me.column_Tentative_ = MyBase.Columns("Tentative?")
            Me.column_PickupContract_ = MyBase.Columns("PickupContract?")
            Me.column_PickupDeposit_ = MyBase.Columns("PickupDeposit?")
            Me.column_CanNotMove_ = MyBase.Columns("CanNotMove?")
            Me.columnScheduleNotes = MyBase.Columns("ScheduleNotes")
            Me.columnFlagForNotes = MyBase.Columns("FlagForNotes")
            Me.columnCallClient = MyBase.Columns("CallClient")
            Me.columnCallClient2 = MyBase.Columns("CallClient2")
            Me.columnPickupLegal = MyBase.Columns("PickupLegal")
            Me.column_PaymentArrangements_ = MyBase.Columns("PaymentArrangements?")
            Me.column_ContractArrangements_ = MyBase.Columns("ContractArrangements?")
            ' Field0Check, then each FieldN followed by FieldNCheck for N from 1 to 4. Each lookup
            ' stands alone, so this order is only for reading.
            Me.columnField0Check = MyBase.Columns("Field0Check")
            Me.columnField1 = MyBase.Columns("Field1")
            Me.columnField1Check = MyBase.Columns("Field1Check")
            Me.columnField2 = MyBase.Columns("Field2")
            Me.columnField2Check = MyBase.Columns("Field2Check")
            Me.columnField3 = MyBase.Columns("Field3")
            Me.columnField3Check = MyBase.Columns("Field3Check")
            Me.columnField4 = MyBase.Columns("Field4")
            Me.columnField4Check = MyBase.Columns("Field4Check")
            Me.column_JobSetup_ = MyBase.Columns("JobSetup?")
            Me.column_GaveROSRequirements_ = MyBase.Columns("GaveROSRequirements?")
            ' ROSType starts a run of columns bound one by one. Each string here must match the
            ' column name exactly for its field to be set.
            Me.columnROSType = MyBase.Columns("ROSType")
            Me.columnDate_Sent = MyBase.Columns("Date Sent")
            Me.columnDate_Received = MyBase.Columns("Date Received")
            Me.columnROS_Paid = MyBase.Columns("ROS Paid")
            Me.columnComments = MyBase.Columns("Comments")
            Me.columnSent_Back = MyBase.Columns("Sent Back")
            Me.columnReceived_Back = MyBase.Columns("Received Back")
            ' This is the one place where the field name and the column name disagree on the word
            ' after "Paid". The field is bound to the column named in this string. If either the
            ' field or the column is renamed, this string must be updated to match.
            Me.columnPaid_Barry = MyBase.Columns("Paid Dana")
            ' ROSCost and NotesAddressed? follow the usual rule again. The field name matches the
            ' column string apart from replaced characters.
            Me.columnROSCost = MyBase.Columns("ROSCost")
            Me.column_NotesAddressed_ = MyBase.Columns("NotesAddressed?")
            ' These arguments are strings, so Columns("1") finds the column named "1". Passing the
            ' integer 1 would select the second column by position, which is a different column.
            Me.column_1 = MyBase.Columns("1")
            Me.column_2 = MyBase.Columns("2")
            Me.column_3 = MyBase.Columns("3")
            Me.column_4 = MyBase.Columns("4")
            Me.column_11 = MyBase.Columns("11")
            ' "42" and "50" are looked up by name like "1" to "11". They are column names, not
            ' counts or positions.
            Me.column_42 = MyBase.Columns("42")
            Me.column_50 = MyBase.Columns("50")
            ' The strings "r1" to "r20" are plain column names. The sequence continues with "r21"
            ' later. Since each lookup is independent, the break between the two runs has no
            ' effect.
            Me.columnr1 = MyBase.Columns("r1")
            Me.columnr2 = MyBase.Columns("r2")
            Me.columnr3 = MyBase.Columns("r3")
            Me.columnr4 = MyBase.Columns("r4")
            Me.columnr5 = MyBase.Columns("r5")
            Me.columnr6 = MyBase.Columns("r6")
            Me.columnr7 = MyBase.Columns("r7")
            Me.columnr8 = MyBase.Columns("r8")
            Me.columnr9 = MyBase.Columns("r9")
            Me.columnr10 = MyBase.Columns("r10")
            Me.columnr11 = MyBase.Columns("r11")
            Me.columnr12 = MyBase.Columns("r12")
            Me.columnr13 = MyBase.Columns("r13")
            Me.columnr14 = MyBase.Columns("r14")
            Me.columnr15 = MyBase.Columns("r15")
            Me.columnr16 = MyBase.Columns("r16")
            Me.columnr17 = MyBase.Columns("r17")
            Me.columnr18 = MyBase.Columns("r18")
            Me.columnr19 = MyBase.Columns("r19")
            Me.columnr20 = MyBase.Columns("r20")
            ' "Percent Complete2" is a column of its own, separate from "Percent Complete" bound
            ' earlier. The two are read and written independently.
            Me.columnPercent_Complete2 = MyBase.Columns("Percent Complete2")
            ' Reads "Ready for Work?". As with other names ending in "?", its field has an
            ' underscore at each end.
            Me.column_Ready_for_Work_ = MyBase.Columns("Ready for Work?")
            ' Each "... Flag" column is separate from the column it is named after. For example,
            ' "Job Notes Flag" is not "Job Notes", which was bound earlier, so setting one leaves
            ' the other as it was.
            Me.columnJob_Notes_Flag = MyBase.Columns("Job Notes Flag")
            Me.columnReason_for_Project_Flag = MyBase.Columns("Reason for Project Flag")
            Me.columnContact_Notes_Flag = MyBase.Columns("Contact Notes Flag")
            Me.columnStatus_Notes_Flag = MyBase.Columns("Status Notes Flag")
            Me.columnShort_Legal_Description_Flag = MyBase.Columns("Short Legal Description Flag")
            Me.columnGeneral_Job_Instructions_Flag = MyBase.Columns("General Job Instructions Flag")
            Me.columnField_Crew_Instructions_Flag = MyBase.Columns("Field Crew Instructions Flag")
            Me.columnEstimate_Flag = MyBase.Columns("Estimate Flag")
            Me.columnSpecial_Site_Conditions_Flag = MyBase.Columns("Special Site Conditions Flag")
            Me.columnDisputes_or_Encroachments_Flag = MyBase.Columns("Disputes or Encroachments Flag")
            Me.columnPayment_Notes_Flag = MyBase.Columns("Payment Notes Flag")
            ' "Billing Cycle" and the billing columns after it are bound by their exact names.
            ' "NextBillingDate" and "LastBillingDate" have no spaces, so their fields have no
            ' underscores.
            Me.columnBilling_Cycle = MyBase.Columns("Billing Cycle")
            ' "Site Grid_2" pairs with "Site Grid" in the same way as the "_2" quarter, section,
            ' township and range columns. These are two columns looked up separately.
            Me.columnSite_Grid = MyBase.Columns("Site Grid")
            Me.columnSite_Grid_2 = MyBase.Columns("Site Grid_2")
            ' "Custom 1" with a space and "Custom1" without one, bound further down, are different
            ' strings and so different columns. For example, columnCustom_1 reads "Custom 1" and
            ' columnCustom1 reads "Custom1".
            Me.columnCustom_1 = MyBase.Columns("Custom 1")
            Me.columnCustom_2 = MyBase.Columns("Custom 2")
            Me.columnCustom_3 = MyBase.Columns("Custom 3")
            Me.columnCustom_4 = MyBase.Columns("Custom 4")
            Me.columnCustom_5 = MyBase.Columns("Custom 5")
            Me.columnCustom_6 = MyBase.Columns("Custom 6")
            Me.columnCustom_7 = MyBase.Columns("Custom 7")
            Me.columnCustom_8 = MyBase.Columns("Custom 8")
            ' "Project Crew Hours Using" is its own column, separate from "Projected Field
            ' Manhours" and "Total Field Crew Hours Billed" bound earlier.
            Me.columnProject_Crew_Hours_Using = MyBase.Columns("Project Crew Hours Using")
            Me.columnBilling_Status_Notes = MyBase.Columns("Billing Status Notes")
            Me.columnBilling_Status_Notes_Flag = MyBase.Columns("Billing Status Notes Flag")
            Me.columnNextBillingDate = MyBase.Columns("NextBillingDate")
            Me.columnLastBillingDate = MyBase.Columns("LastBillingDate")
            ' "41" stands apart from the other digit-named columns but is looked up the same way,
            ' by name.
            Me.column_41 = MyBase.Columns("41")
            ' "ROSStatus" and "ROSStatusNotes" are two columns. The second name is not a suffix
            ' that the lookup matches against the first.
            Me.columnROSStatus = MyBase.Columns("ROSStatus")
            Me.columnROSStatusNotes = MyBase.Columns("ROSStatusNotes")
            Me.columnTypeOfWork = MyBase.Columns("TypeOfWork")
            ' "r21" to "r40" continue the r-series begun with "r1" to "r20". Each name is still
            ' looked up on its own.
            Me.columnr21 = MyBase.Columns("r21")
            Me.columnr22 = MyBase.Columns("r22")
            Me.columnr23 = MyBase.Columns("r23")
            Me.columnr24 = MyBase.Columns("r24")
            Me.columnr25 = MyBase.Columns("r25")
            Me.columnr26 = MyBase.Columns("r26")
            Me.columnr27 = MyBase.Columns("r27")
            Me.columnr28 = MyBase.Columns("r28")
            Me.columnr29 = MyBase.Columns("r29")
            Me.columnr30 = MyBase.Columns("r30")
            Me.columnr31 = MyBase.Columns("r31")
            Me.columnr32 = MyBase.Columns("r32")
            Me.columnr33 = MyBase.Columns("r33")
            Me.columnr34 = MyBase.Columns("r34")
            Me.columnr35 = MyBase.Columns("r35")
            Me.columnr36 = MyBase.Columns("r36")
            Me.columnr37 = MyBase.Columns("r37")
            Me.columnr38 = MyBase.Columns("r38")
            Me.columnr39 = MyBase.Columns("r39")
            Me.columnr40 = MyBase.Columns("r40")
            ' Spare1 to Spare10 are bound like any other column. Nothing here gives them a type or
            ' a meaning.
            Me.columnSpare1 = MyBase.Columns("Spare1")
            Me.columnSpare2 = MyBase.Columns("Spare2")
            Me.columnSpare3 = MyBase.Columns("Spare3")
            Me.columnSpare4 = MyBase.Columns("Spare4")
            Me.columnSpare5 = MyBase.Columns("Spare5")
            Me.columnSpare6 = MyBase.Columns("Spare6")
            Me.columnSpare7 = MyBase.Columns("Spare7")
            Me.columnSpare8 = MyBase.Columns("Spare8")
            Me.columnSpare9 = MyBase.Columns("Spare9")
            Me.columnSpare10 = MyBase.Columns("Spare10")
            ' "SiteLongLegalDescription" differs from both "Site Legal Description" and "Legal
            ' Description". All three are read and written through different fields.
            Me.columnSiteLongLegalDescription = MyBase.Columns("SiteLongLegalDescription")
            ' "ROSSentDate" is separate from "Date Sent", bound earlier. A value stored in one
            ' does not show up in the other.
            Me.columnROSSentDate = MyBase.Columns("ROSSentDate")
            ' These names have no space, so they bind a second set of eight columns, distinct from
            ' "Custom 1" to "Custom 8".
            Me.columnCustom1 = MyBase.Columns("Custom1")
            Me.columnCustom2 = MyBase.Columns("Custom2")
            Me.columnCustom3 = MyBase.Columns("Custom3")
            Me.columnCustom4 = MyBase.Columns("Custom4")
            Me.columnCustom5 = MyBase.Columns("Custom5")
            Me.columnCustom6 = MyBase.Columns("Custom6")
            Me.columnCustom7 = MyBase.Columns("Custom7")
            ' Once this last lookup has run, every field this method assigns points at the column
            ' it found, or holds Nothing if none matched.
            Me.columnCustom8 = MyBase.Columns("Custom8")
        End Sub

    End Class

End Class
