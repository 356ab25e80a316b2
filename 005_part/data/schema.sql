-- Backend.mdb of a new database at version 3.50, as a SQLite file for the Jet stand-in (stubs/Jet).
-- Column types are Jet's (TEXT(n), LONGTEXT, LONG, YESNO, CURRENCY, DATETIME, DOUBLE, SINGLE); an
-- AutoNumber key is INTEGER PRIMARY KEY AUTOINCREMENT. The build runs this file with sqlite3 to make
-- NEWDB.zip, and this file followed by demo.sql to make DEMODB.zip (005_part/src/App.vbproj).
-- Tables the update steps create are marked with the version that creates them.


-- The version stamp read and written by PTPADO.DatabaseVersion.
CREATE TABLE [tblVersion] (
    [Version] TEXT(10) COLLATE NOCASE
);

CREATE TABLE [tblMyCompanyInformation] (
    [SetupID] LONG NOT NULL,
    [CompanyName] TEXT(50) COLLATE NOCASE,
    [Owner] TEXT(50) COLLATE NOCASE,
    [Seats] LONG,
    [Registration Code] TEXT(50) COLLATE NOCASE,
    [Address] TEXT(255) COLLATE NOCASE,
    [City] TEXT(50) COLLATE NOCASE,
    [StateOrProvince] TEXT(20) COLLATE NOCASE,
    [PostalCode] TEXT(20) COLLATE NOCASE,
    [PhoneNumber] TEXT(30) COLLATE NOCASE,
    [FaxNumber] TEXT(30) COLLATE NOCASE,
    [Email] TEXT(100) COLLATE NOCASE,
    [Website] TEXT(100) COLLATE NOCASE,
    PRIMARY KEY ([SetupID])
);

CREATE TABLE [tblWorkstations] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Name] TEXT(50) COLLATE NOCASE
);

-- ID was an AutoNumber before 2.76, a Long since (rows carry their own IDs).
CREATE TABLE [tblReports] (
    [ID] LONG NOT NULL,
    [Report Types] TEXT(50) COLLATE NOCASE,
    [Project Manager?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Party Chief?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Employee?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Project Name?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [By Date?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Sort By Status?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Sort By Office Required?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Sort By Field Work Required?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Report Name] TEXT(50) COLLATE NOCASE,
    [Survey Type] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Password?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [View] TEXT(50) COLLATE NOCASE,
    [PassType] TEXT(50) COLLATE NOCASE,
    [1] TEXT(50) COLLATE NOCASE,
    [2] TEXT(50) COLLATE NOCASE,
    [3] TEXT(50) COLLATE NOCASE,
    [4] TEXT(50) COLLATE NOCASE,
    [5] TEXT(50) COLLATE NOCASE,
    [6] TEXT(50) COLLATE NOCASE,
    [7] TEXT(50) COLLATE NOCASE,
    [8] TEXT(50) COLLATE NOCASE,
    [9] TEXT(50) COLLATE NOCASE,
    [10] TEXT(255) COLLATE NOCASE,
    [11] TEXT(255) COLLATE NOCASE,
    [12] TEXT(255) COLLATE NOCASE,
    [13] TEXT(255) COLLATE NOCASE,
    [14] TEXT(255) COLLATE NOCASE,
    [15] TEXT(255) COLLATE NOCASE,
    [16] TEXT(255) COLLATE NOCASE,
    [17] TEXT(255) COLLATE NOCASE,
    [18] TEXT(255) COLLATE NOCASE,
    [19] TEXT(255) COLLATE NOCASE,
    [20] TEXT(255) COLLATE NOCASE,
    [21] LONG,
    [22] LONG,
    [23] LONG,
    [24] LONG,
    [25] LONG,
    [26] LONG,
    [27] LONG,
    [28] LONG,
    [29] LONG,
    [30] LONG,
    [31] DATETIME,
    [32] DATETIME,
    [33] DATETIME,
    [34] DATETIME,
    [35] DATETIME,
    [36] DATETIME,
    [37] DATETIME,
    [38] DATETIME,
    [39] DATETIME,
    [40] DATETIME,
    [41] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [42] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [43] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [44] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [45] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [46] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [47] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [48] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [49] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [50] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [51] CURRENCY,
    [52] CURRENCY,
    [53] CURRENCY,
    [54] CURRENCY,
    [55] CURRENCY,
    [56] CURRENCY,
    [57] CURRENCY,
    [58] CURRENCY,
    [59] CURRENCY,
    [60] CURRENCY,
    [Category] LONG,
    PRIMARY KEY ([ID])
);

CREATE TABLE [tblHelp] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Help] LONGTEXT COLLATE NOCASE,
    [Subject] TEXT(200) COLLATE NOCASE,
    [Type] TEXT(50) COLLATE NOCASE
);

CREATE TABLE [PullDownLists] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Work Code] TEXT(255) COLLATE NOCASE,
    [Work Code Description] LONGTEXT COLLATE NOCASE,
    [Document Location] TEXT(255) COLLATE NOCASE,
    [Type of Survey] TEXT(255) COLLATE NOCASE,
    [Job Instructions] LONGTEXT COLLATE NOCASE,
    [Type of Work] TEXT(255) COLLATE NOCASE,
    [Credit Card Type] TEXT(255) COLLATE NOCASE,
    [Township] TEXT(255) COLLATE NOCASE,
    [Wetlands?] TEXT(255) COLLATE NOCASE,
    [Trees?] TEXT(255) COLLATE NOCASE,
    [Slope?] TEXT(255) COLLATE NOCASE,
    [Improvements?] TEXT(255) COLLATE NOCASE,
    [Brush?] TEXT(255) COLLATE NOCASE,
    [Access?] TEXT(255) COLLATE NOCASE,
    [Section] TEXT(255) COLLATE NOCASE,
    [Range] TEXT(255) COLLATE NOCASE,
    [Quarters] TEXT(255) COLLATE NOCASE,
    [Priority] TEXT(255) COLLATE NOCASE,
    [Payment Plan] TEXT(255) COLLATE NOCASE,
    [Payment Method] TEXT(255) COLLATE NOCASE,
    [Current Status] TEXT(255) COLLATE NOCASE,
    [Numbers 0-20] TEXT(255) COLLATE NOCASE,
    [Employee Hidden Category] TEXT(255) COLLATE NOCASE,
    [County] TEXT(255) COLLATE NOCASE,
    [Communications Type] TEXT(255) COLLATE NOCASE,
    [Billing Types] TEXT(255) COLLATE NOCASE,
    [Billing Status] TEXT(255) COLLATE NOCASE,
    [Area] TEXT(255) COLLATE NOCASE,
    [AreaCode] TEXT(255) COLLATE NOCASE,
    [Lot Size] TEXT(255) COLLATE NOCASE,
    [Jurisdiction] TEXT(255) COLLATE NOCASE,
    [Contact Title] TEXT(255) COLLATE NOCASE,
    [Is this a Type of Survey?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Is this a Document?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ROS?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [OFFICE?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [FIELD?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [TimeOfDay] TEXT(255) COLLATE NOCASE,
    [Base Survey Cost] CURRENCY,
    [WetlandsValue] LONG,
    [TreesValue] LONG,
    [SlopeValue] LONG,
    [ImprovementsValue] LONG,
    [BrushValue] LONG,
    [AccessValue] LONG,
    [CityDistance] SINGLE,
    [BaseFieldHours] LONG,
    [BaseOfficeHours] LONG,
    [Expense Type] TEXT(255) COLLATE NOCASE,
    [EmployeeBillingRate] CURRENCY,
    [EmployeeBillingDescription] LONGTEXT COLLATE NOCASE,
    [TypeOfDocument] TEXT(255) COLLATE NOCASE,
    [1] TEXT(255) COLLATE NOCASE,
    [2] TEXT(255) COLLATE NOCASE,
    [3] TEXT(255) COLLATE NOCASE,
    [4] TEXT(255) COLLATE NOCASE,
    [5] TEXT(255) COLLATE NOCASE,
    [6] TEXT(255) COLLATE NOCASE,
    [7] TEXT(255) COLLATE NOCASE,
    [8] TEXT(255) COLLATE NOCASE,
    [9] TEXT(255) COLLATE NOCASE,
    [10] TEXT(255) COLLATE NOCASE,
    [11] TEXT(255) COLLATE NOCASE,
    [12] TEXT(255) COLLATE NOCASE,
    [13] TEXT(255) COLLATE NOCASE,
    [14] TEXT(255) COLLATE NOCASE,
    [15] TEXT(255) COLLATE NOCASE,
    [16] TEXT(255) COLLATE NOCASE,
    [21] LONG,
    [22] LONG,
    [41] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [42] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [51] CURRENCY,
    [52] CURRENCY,
    [53] CURRENCY,
    [Tabs] TEXT(255) COLLATE NOCASE,
    [TabsA] LONG,
    [TabsB] LONG,
    [Billing Cycle] TEXT(255) COLLATE NOCASE,
    [Site Grid] TEXT(255) COLLATE NOCASE,
    [Custom 1] TEXT(255) COLLATE NOCASE,
    [Custom 2] TEXT(255) COLLATE NOCASE,
    [Custom 3] TEXT(255) COLLATE NOCASE,
    [Custom 4] TEXT(255) COLLATE NOCASE,
    [Custom 5] TEXT(255) COLLATE NOCASE,
    [Custom 6] TEXT(255) COLLATE NOCASE,
    [Custom 7] TEXT(255) COLLATE NOCASE,
    [Custom 8] TEXT(255) COLLATE NOCASE,
    [GridZone] TEXT(255) COLLATE NOCASE,
    [Report Category] TEXT(255) COLLATE NOCASE,
    [Paper Size] TEXT(255) COLLATE NOCASE,
    [Height] TEXT(255) COLLATE NOCASE,
    [Width] TEXT(255) COLLATE NOCASE,
    [Orientation] TEXT(255) COLLATE NOCASE,
    [People in Crew] TEXT(255) COLLATE NOCASE,
    [AutoInsertCode] TEXT(255) COLLATE NOCASE,
    [ItemizeForExport] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [HorizontalDatum] TEXT(255) COLLATE NOCASE,
    [VerticalDatum] TEXT(255) COLLATE NOCASE,
    [HorizontalMethod] TEXT(255) COLLATE NOCASE,
    [VerticalMethod] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblProjects] (
    [ProjectID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Project Name] TEXT(255) COLLATE NOCASE,
    [Project Referance] TEXT(255) COLLATE NOCASE,
    [Contract?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PO#] TEXT(255) COLLATE NOCASE,
    [Geo?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Assessed Value] TEXT(255) COLLATE NOCASE,
    [Lot Size] TEXT(255) COLLATE NOCASE,
    [Lot Size Type] TEXT(255) COLLATE NOCASE,
    [Business Name] TEXT(255) COLLATE NOCASE,
    [Business Type] TEXT(255) COLLATE NOCASE,
    [Title] TEXT(255) COLLATE NOCASE,
    [Initial Contact Name] LONG,
    [Initial Contact Date] DATETIME,
    [Go Date] DATETIME,
    [Scheduled Date] DATETIME,
    [Office Due Date] DATETIME,
    [Required Due Date] DATETIME,
    [Current Status] LONG,
    [Status Notes] LONGTEXT COLLATE NOCASE,
    [Projected Field Manhours] LONG,
    [Projected Office Manhours] LONG,
    [Total Field Crew Hours Billed] LONG,
    [Total Office Manhours Billed] LONG,
    [Job Description] LONGTEXT COLLATE NOCASE,
    [Estimate] TEXT(255) COLLATE NOCASE,
    [Price] CURRENCY,
    [Billing Status] LONG,
    [Project ManagerID] LONG,
    [Party ChiefID] LONG,
    [Survey Type] LONG,
    [Schedule Office?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Line Stake Details] LONGTEXT COLLATE NOCASE,
    [# of Line Stakes] LONG,
    [Corner Stake Details] LONGTEXT COLLATE NOCASE,
    [# of Stake Corners] LONG,
    [Includes Record of Survey] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Record of Survey Complete] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Requires Field Work] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field Work Complete] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Requires Office Work] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Office Work Complete] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Legal Description] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Legal Received?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Percent Complete] DOUBLE,
    [Priority] LONG,
    [Job Notes] LONGTEXT COLLATE NOCASE,
    [Call Back Date] DATETIME,
    [Site Address] TEXT(255) COLLATE NOCASE,
    [Site City] TEXT(255) COLLATE NOCASE,
    [Site County] LONG,
    [Site State] TEXT(255) COLLATE NOCASE,
    [Site Zip] TEXT(255) COLLATE NOCASE,
    [Site Area] LONG,
    [Site Thomas Guide] TEXT(255) COLLATE NOCASE,
    [Site Cross Reference] TEXT(255) COLLATE NOCASE,
    [Site Plat Name] TEXT(255) COLLATE NOCASE,
    [Site Lot #] TEXT(255) COLLATE NOCASE,
    [Site Block #] TEXT(255) COLLATE NOCASE,
    [Site Volume] TEXT(255) COLLATE NOCASE,
    [Site Page] TEXT(255) COLLATE NOCASE,
    [Site 1st 1/4] LONG,
    [Site 2nd 1/4] LONG,
    [Site Section] LONG,
    [Site Township] LONG,
    [Site Range] LONG,
    [Site 1st 1/4_2] LONG,
    [Site 2nd 1/4_2] LONG,
    [Site Section_2] LONG,
    [Site Township_2] LONG,
    [Site Range_2] LONG,
    [Site Tax #] TEXT(255) COLLATE NOCASE,
    [Site Legal Description] LONGTEXT COLLATE NOCASE,
    [Site Brush?] TEXT(255) COLLATE NOCASE,
    [Site Trees?] TEXT(255) COLLATE NOCASE,
    [Site Slope?] TEXT(255) COLLATE NOCASE,
    [Site Wetlands?] TEXT(255) COLLATE NOCASE,
    [Site Access?] TEXT(255) COLLATE NOCASE,
    [Site Improvements?] TEXT(255) COLLATE NOCASE,
    [Site Special Conditions] TEXT(255) COLLATE NOCASE,
    [Site Disputes/Encroachments?] TEXT(255) COLLATE NOCASE,
    [Reason for Survey] TEXT(255) COLLATE NOCASE,
    [Info Notes] LONGTEXT COLLATE NOCASE,
    [Hourly Billing?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Payment Plan] TEXT(255) COLLATE NOCASE,
    [Authorization] TEXT(255) COLLATE NOCASE,
    [Authorization Date] DATETIME,
    [Can Client Send Deed?] TEXT(255) COLLATE NOCASE,
    [Told of $50 Cancellation Fee?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Payment Notes] LONGTEXT COLLATE NOCASE,
    [Property Owner] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Jurisdiction] LONG,
    [Not to Exceed] CURRENCY,
    [Hourly Deposit] CURRENCY,
    [contact1] LONG,
    [FieldCrewInstructions] LONGTEXT COLLATE NOCASE,
    [SpecificJobInstructions] LONGTEXT COLLATE NOCASE,
    [#ofLots] LONG,
    [DepositPaid?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ContractSigned?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Tentative?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PickupContract?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PickupDeposit?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CanNotMove?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ScheduleNotes] LONGTEXT COLLATE NOCASE,
    [FlagForNotes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CallClient] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CallClient2] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PickupLegal] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PaymentArrangements?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ContractArrangements?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field0Check] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field1] TEXT(255) COLLATE NOCASE,
    [Field1Check] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field2] TEXT(255) COLLATE NOCASE,
    [Field2Check] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field3] TEXT(255) COLLATE NOCASE,
    [Field3Check] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field4] TEXT(255) COLLATE NOCASE,
    [Field4Check] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [JobSetup?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [GaveROSRequirements?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ROSType] TEXT(255) COLLATE NOCASE,
    [Date Sent] DATETIME,
    [Date Received] DATETIME,
    [ROS Paid] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Comments] LONGTEXT COLLATE NOCASE,
    [Sent Back] DATETIME,
    [Received Back] DATETIME,
    [Paid Jordan] DATETIME,
    [ROSCost] CURRENCY,
    [NotesAddressed?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [1] TEXT(255) COLLATE NOCASE,
    [2] TEXT(255) COLLATE NOCASE,
    [3] TEXT(255) COLLATE NOCASE,
    [4] TEXT(255) COLLATE NOCASE,
    [11] TEXT(255) COLLATE NOCASE,
    [42] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [50] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [r1] CURRENCY,
    [r2] CURRENCY,
    [r3] CURRENCY,
    [r4] CURRENCY,
    [r5] CURRENCY,
    [r6] CURRENCY,
    [r7] CURRENCY,
    [r8] CURRENCY,
    [r9] CURRENCY,
    [r10] CURRENCY,
    [r11] CURRENCY,
    [r12] CURRENCY,
    [r13] CURRENCY,
    [r14] CURRENCY,
    [r15] CURRENCY,
    [r16] CURRENCY,
    [r17] CURRENCY,
    [r18] CURRENCY,
    [r19] CURRENCY,
    [r20] CURRENCY,
    [Percent Complete2] DOUBLE,
    [Ready for Work?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Job Notes Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Reason for Project Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Contact Notes Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Status Notes Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Short Legal Description Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [General Job Instructions Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Field Crew Instructions Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Estimate Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Special Site Conditions Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Disputes or Encroachments Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Payment Notes Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Billing Cycle] LONG,
    [Site Grid] LONG,
    [Site Grid_2] LONG,
    [Custom 1] TEXT(255) COLLATE NOCASE,
    [Custom 2] TEXT(255) COLLATE NOCASE,
    [Custom 3] TEXT(255) COLLATE NOCASE,
    [Custom 4] TEXT(255) COLLATE NOCASE,
    [Custom 5] TEXT(255) COLLATE NOCASE,
    [Custom 6] TEXT(255) COLLATE NOCASE,
    [Custom 7] TEXT(255) COLLATE NOCASE,
    [Custom 8] TEXT(255) COLLATE NOCASE,
    [Project Crew Hours Using] LONG,
    [Billing Status Notes] LONGTEXT COLLATE NOCASE,
    [Billing Status Notes Flag] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [NextBillingDate] DATETIME,
    [LastBillingDate] DATETIME,
    [41] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ROSStatus] TEXT(255) COLLATE NOCASE,
    [ROSStatusNotes] LONGTEXT COLLATE NOCASE,
    [TypeOfWork] LONG,
    [r21] CURRENCY,
    [r22] CURRENCY,
    [r23] CURRENCY,
    [r24] CURRENCY,
    [r25] CURRENCY,
    [r26] CURRENCY,
    [r27] CURRENCY,
    [r28] CURRENCY,
    [r29] CURRENCY,
    [r30] CURRENCY,
    [r31] CURRENCY,
    [r32] CURRENCY,
    [r33] CURRENCY,
    [r34] CURRENCY,
    [r35] CURRENCY,
    [r36] CURRENCY,
    [r37] CURRENCY,
    [r38] CURRENCY,
    [r39] CURRENCY,
    [r40] CURRENCY,
    [Spare1] TEXT(255) COLLATE NOCASE,
    [Spare2] TEXT(255) COLLATE NOCASE,
    [Spare3] TEXT(255) COLLATE NOCASE,
    [Spare4] TEXT(255) COLLATE NOCASE,
    [Spare5] TEXT(255) COLLATE NOCASE,
    [Spare6] TEXT(255) COLLATE NOCASE,
    [Spare7] TEXT(255) COLLATE NOCASE,
    [Spare8] TEXT(255) COLLATE NOCASE,
    [Spare9] TEXT(255) COLLATE NOCASE,
    [Spare10] TEXT(255) COLLATE NOCASE,
    [SiteLongLegalDescription] TEXT(255) COLLATE NOCASE,
    [ROSSentDate] DATETIME,
    [Custom1] TEXT(255) COLLATE NOCASE,
    [Custom2] TEXT(255) COLLATE NOCASE,
    [Custom3] TEXT(255) COLLATE NOCASE,
    [Custom4] TEXT(255) COLLATE NOCASE,
    [Custom5] TEXT(255) COLLATE NOCASE,
    [Custom6] TEXT(255) COLLATE NOCASE,
    [Custom7] TEXT(255) COLLATE NOCASE,
    [Custom8] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblContacts] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Last Name] TEXT(50) COLLATE NOCASE,
    [First Name] TEXT(50) COLLATE NOCASE,
    [Business] TEXT(255) COLLATE NOCASE,
    [BusinessType] TEXT(255) COLLATE NOCASE,
    [Notes] LONGTEXT COLLATE NOCASE,
    [Address] TEXT(255) COLLATE NOCASE,
    [5] TEXT(255) COLLATE NOCASE,
    [City] TEXT(50) COLLATE NOCASE,
    [State] TEXT(20) COLLATE NOCASE,
    [Zip] TEXT(20) COLLATE NOCASE
);

CREATE TABLE [tblInvoices] (
    [InvoiceID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Project ID] LONG,
    [Type] TEXT(50) COLLATE NOCASE,
    [Description] TEXT(255) COLLATE NOCASE,
    [InvoiceDate] DATETIME,
    [Contract Lump/Sum Billed] CURRENCY,
    [Contract Hourly Billed] CURRENCY,
    [Extra Lump/Sum Billed] CURRENCY,
    [Extra Hourly Billed] CURRENCY,
    [Contract Lump/Sum Paid] CURRENCY,
    [Contract Hourly Paid] CURRENCY,
    [Extra Lump/Sum Paid] CURRENCY,
    [Extra Hourly Paid] CURRENCY,
    [21] LONG,
    [31] DATETIME,
    [Paid?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Invoiced?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SentToAccounting] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ReferenceNumber] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblCrewSchedule] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [OnHold] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [AckBillingDelinquent] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [AckOverbudget] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [tblEmployees] (
    [EmployeeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [FirstName] TEXT(50) COLLATE NOCASE,
    [LastName] TEXT(50) COLLATE NOCASE,
    [Password] TEXT(50) COLLATE NOCASE,
    [Admin?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Project Manager?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Party Chief?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Employee?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Billing?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CreditCard?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Financial?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ProjectFinancial?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Projects] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditTemplates] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [VacationRate] SINGLE,
    [EditLists] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SecurityGroup] LONG
);

CREATE TABLE [tblContractTypes] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Name] TEXT(100) NOT NULL COLLATE NOCASE,
    [Description] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblCheckLists] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Title] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblCreditCards] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Card] TEXT(50) COLLATE NOCASE
);

CREATE TABLE [tblCommunications] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [RecordDeleted] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [tblTimeBilled] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Project ID] LONG,
    [Type of Work ID] LONG,
    [Adjusted] DOUBLE,
    [51] CURRENCY,
    [Verified] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Crew#] LONG,
    [Hold] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [BillingDate] DATETIME,
    [Billed] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [tblAssociatedDocuments] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Document] TEXT(255) COLLATE NOCASE,
    [Notes] LONGTEXT COLLATE NOCASE,
    [ProjectID] LONG,
    [TypeOfDocument] LONG
);

CREATE TABLE [tblExpenses] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ProjectID] LONG,
    [Total] CURRENCY
);

CREATE TABLE [Table2] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [22] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [Table3] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [WorkCode] LONG,
    [SenderDeletedMsg] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [RecipientDeletedMsg] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Important] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [NoNotifyMsg] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [Table4] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [21] LONG,
    [22] LONG
);

-- 2.75
CREATE TABLE [tblMonuments] (
    [PointID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PointName] TEXT(50) NOT NULL COLLATE NOCASE,
    [VerticalControl] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [HorizontalControl] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Latitude] TEXT(50) COLLATE NOCASE,
    [Longitude] TEXT(50) COLLATE NOCASE,
    [Northing] DOUBLE,
    [Easting] DOUBLE,
    [Ortho] DOUBLE,
    [HorizontalDatum] TEXT(255) COLLATE NOCASE,
    [VerticalDatum] TEXT(255) COLLATE NOCASE,
    [HorizontalMethod] TEXT(255) COLLATE NOCASE,
    [VerticalMethod] TEXT(255) COLLATE NOCASE,
    [SectionTownshipRange] TEXT(50) COLLATE NOCASE,
    [MonumentType] TEXT(50) COLLATE NOCASE,
    [MonumentCondition] TEXT(50) COLLATE NOCASE,
    [MonumentSetBy] TEXT(50) COLLATE NOCASE,
    [MonumentDateSet] DATETIME,
    [MonumentDescription] LONGTEXT COLLATE NOCASE,
    [SiteDescription] LONGTEXT COLLATE NOCASE,
    [CrossReferences] LONGTEXT COLLATE NOCASE,
    [FieldTies] LONGTEXT COLLATE NOCASE,
    [Comments] LONGTEXT COLLATE NOCASE,
    [ScaleFactor] DOUBLE,
    [ElevationFactor] DOUBLE,
    [CombinedFactor] DOUBLE,
    [Convergence] TEXT(50) COLLATE NOCASE,
    [CoordZone] TEXT(50) COLLATE NOCASE,
    [CoordZoneID] TEXT(50) COLLATE NOCASE,
    [GPSControl] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ProjectGeoPoint] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [DateTimeAdded] DATETIME,
    [DateTimeManuallyAdded] DATETIME,
    [CustomGeopoint] LONG
);

-- 2.77
CREATE TABLE [tblProjectFieldAliases] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Spare1] TEXT(255) COLLATE NOCASE,
    [Spare2] TEXT(255) COLLATE NOCASE,
    [Spare3] TEXT(255) COLLATE NOCASE,
    [Spare4] TEXT(255) COLLATE NOCASE,
    [Spare5] TEXT(255) COLLATE NOCASE,
    [Spare6] TEXT(255) COLLATE NOCASE,
    [Spare7] TEXT(255) COLLATE NOCASE,
    [Spare8] TEXT(255) COLLATE NOCASE,
    [Spare9] TEXT(255) COLLATE NOCASE,
    [Spare10] TEXT(255) COLLATE NOCASE
);

-- 3.00
CREATE TABLE [tblTemplates] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Description] TEXT(100) NOT NULL COLLATE NOCASE,
    [FileName] TEXT(255) NOT NULL COLLATE NOCASE,
    [Type] LONG,
    [IsSystemTemplate] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [tblSiteCondCategory] (
    [CategoryID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Category] TEXT(50) NOT NULL COLLATE NOCASE
);

CREATE TABLE [tblSiteCondValues] (
    [CondValueID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Condition] TEXT(255) COLLATE NOCASE,
    [ConditionValue] DOUBLE,
    [CategoryID] LONG
);

CREATE TABLE [tblSiteConditions] (
    [ConditionID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ProjectID] LONG NOT NULL,
    [CategoryID] LONG,
    [Condition] TEXT(255) COLLATE NOCASE,
    [ConditionValue] DOUBLE,
    [ConditionCoverage] DOUBLE
);

CREATE TABLE [tblProjectImageMaps] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ProjectID] LONG NOT NULL,
    [MapTypeID] LONG NOT NULL,
    [Notes] LONGTEXT COLLATE NOCASE
);

CREATE TABLE [GlobalSettings] (
    [SettingName] TEXT(50) NOT NULL COLLATE NOCASE,
    [SettingValue] TEXT(255) NOT NULL COLLATE NOCASE,
    PRIMARY KEY ([SettingName])
);

CREATE TABLE [tblGeoPointPix] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PointID] LONG NOT NULL,
    [MapTypeID] LONG NOT NULL,
    [Notes] LONGTEXT COLLATE NOCASE
);

-- 3.10
CREATE TABLE [tblVacationRates] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Rate] SINGLE,
    [Description] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblMsgInterval] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Interval] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblMessagesScheduled] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [11] LONGTEXT COLLATE NOCASE,
    [21] LONGTEXT COLLATE NOCASE,
    [ToList] LONGTEXT COLLATE NOCASE,
    [22] LONG,
    [23] LONG,
    [24] LONG,
    [31] DATETIME,
    [32] DATETIME,
    [33] DATETIME,
    [41] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [42] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [43] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [44] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [45] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SenderDeletedMsg] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [RecipientDeletedMsg] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Important] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [NoNotifyMsg] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [WorkCode] LONG,
    [Interval] LONG
);

CREATE TABLE [tblCoordZones] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [CoordZone] TEXT(50) COLLATE NOCASE,
    [CoordZoneID] TEXT(50) COLLATE NOCASE
);

-- 3.12
CREATE TABLE [tblDocTypes] (
    [DocTypeID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Description] TEXT(50) NOT NULL COLLATE NOCASE,
    [Executable] TEXT(255) COLLATE NOCASE,
    [Extensions] TEXT(255) COLLATE NOCASE
);

CREATE TABLE [tblDocuments] (
    [DocID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [IsBRIROTECDoc] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [DocTypeID] LONG,
    [ProjectID] LONG,
    [InvoiceID] LONG,
    [File] TEXT(255) COLLATE NOCASE,
    [Description] TEXT(255) COLLATE NOCASE,
    [Notes] LONGTEXT COLLATE NOCASE
);

-- 3.14
CREATE TABLE [tblCrewSchedules] (
    [CrewScheduleID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ScheduleDate] DATETIME,
    [CrewID] LONG,
    [CrewChiefID] LONG
);

CREATE TABLE [tblCrewScheduleEmployees] (
    [CrewScheduleEmpID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [CrewScheduleID] LONG,
    [EmpID] LONG
);

-- 3.15
CREATE TABLE [tblProjectToGeoPoint] (
    [GeoPointID] LONG NOT NULL,
    [ProjectID] LONG NOT NULL
);

-- 3.20
CREATE TABLE [tblCustomGeopoints] (
    [PushPinNumber] LONG NOT NULL,
    [Description] TEXT(50) COLLATE NOCASE,
    [Active] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- 3.24 (SiteCond1..6: 3.25)
CREATE TABLE [tblHelpWalkthroughProgress] (
    [AlwaysOpenThis] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CompanyInfo] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EmployeeInfo] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EmployeeBillingRate] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EmployeeHiddenInfo] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EmployeeSecurityInfo] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [FinancialSettings] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PaymentMethods] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [PastDueDates] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ExpenseTypes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [BillingTypes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [VacationTypes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CreditCardTypes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [OvertimeRates] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteConditions] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteConditionsDecriptions] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CityCounty] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CityCountyAreas] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CityCountyCounty] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CityCountyJurisdiction] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditableSettingsOther] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [WorkCodes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ContactTitles] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [HiddenEmployeeCategories] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CommunicationType] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ProjectTypes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CrewChiefs] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [TaskTypes] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Projects] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [MonumentDataLists] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [RegionalIndexing] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [RegionalIndexingDescription] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [LocalWorkstationSettings] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteCond1] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteCond2] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteCond3] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteCond4] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteCond5] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SiteCond6] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- 3.50
CREATE TABLE [tblSecurityTemplates] (
    [TemplateID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Title] TEXT(50) COLLATE NOCASE,
    [Description] TEXT(50) COLLATE NOCASE,
    [Project Manager?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Party Chief?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Admin?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Employee?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Billing?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CreditCard?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Financial?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [TimeCardVerify?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Utilities?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CompanyInformation?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditDocuments?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditInvoices?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditFieldFile?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditCrewInfoText?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [ProjectFinancial?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Misc1?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Misc2?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Misc3?] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [41] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [42] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [43] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [44] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Projects] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditTemplates] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EditLists] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- 3.21
CREATE INDEX [IX_RecordDeleted] ON [tblCommunications] ([RecordDeleted]);
CREATE INDEX [IX_Condition] ON [tblSiteConditions] ([Condition]);
CREATE INDEX [IX_ProjectID] ON [tblSiteConditions] ([ProjectID]);
CREATE INDEX [IX_Verified] ON [tblTimeBilled] ([Verified]);
CREATE INDEX [IX_CrewNum] ON [tblTimeBilled] ([Crew#]);
CREATE INDEX [IX_Hold] ON [tblTimeBilled] ([Hold]);
CREATE INDEX [IX_BillingDate] ON [tblTimeBilled] ([BillingDate]);
CREATE INDEX [IX_Billed] ON [tblTimeBilled] ([Billed]);

-- Rows of a new database, as the update steps leave them.
INSERT INTO [tblVersion] ([Version]) VALUES ('3.50');
-- The registration row; RegisterDatabaseDialog fills in company, owner, seats and key.
INSERT INTO [tblMyCompanyInformation] ([SetupID], [Seats]) VALUES (1, 1);
INSERT INTO [tblEmployees] ([FirstName], [LastName], [Password], [Admin?], [Projects], [EditTemplates], [EditLists])
    VALUES ('Application', 'Administrator', 'Admin', -1, -1, -1, -1);
INSERT INTO [tblContractTypes] ([Name], [Description]) VALUES ('</Lump Sum/>', 'Lump Sum');
INSERT INTO [tblContractTypes] ([Name], [Description]) VALUES ('</Hourly/>', 'Hourly');
INSERT INTO [tblHelp] ([Subject], [Type], [Help]) VALUES ('Projects', 'General', 'Each project holds its client, site, schedule, crew and billing details.');
INSERT INTO [tblHelp] ([Subject], [Type], [Help]) VALUES ('GeoPoints', 'General', 'GeoPoints record survey monuments with their coordinates, datums and descriptions.');
INSERT INTO [PullDownLists] ([ID], [Township], [Range], [HorizontalDatum], [VerticalDatum], [HorizontalMethod], [VerticalMethod]) VALUES (1, '1N', '1E', '1991', '1927', 'GPS', 'GPS');
INSERT INTO [PullDownLists] ([ID], [Township], [Range], [HorizontalMethod], [VerticalMethod], [TabsB]) VALUES (2, '1S', '1W', 'Traverse', 'Differential Level', 3);
INSERT INTO [PullDownLists] ([ID], [Township], [Range], [TabsB]) VALUES (3, '2N', '2E', 5);
INSERT INTO [PullDownLists] ([ID], [Township], [Range]) VALUES (4, '2S', '2W');
INSERT INTO [PullDownLists] ([ID], [Wetlands?], [WetlandsValue], [Trees?], [TreesValue], [Slope?], [SlopeValue], [Brush?], [BrushValue], [Access?], [AccessValue], [Improvements?], [ImprovementsValue])
    VALUES (5, 'Standing water', 3, 'Heavy', 2, 'Steep', 2, 'Dense', 1, 'Gated', 1, 'Buildings', 1);
INSERT INTO [PullDownLists] ([ID], [Billing Status]) VALUES (10, 'Partial Billing');
INSERT INTO [PullDownLists] ([ID], [Tabs]) VALUES (15, 'Hourly Billing Rates');
INSERT INTO [PullDownLists] ([ID], [TabsB]) VALUES (18, 4);
INSERT INTO [PullDownLists] ([ID], [TabsB]) VALUES (19, 2);
INSERT INTO [PullDownLists] ([ID], [TabsB]) VALUES (20, 6);
INSERT INTO [PullDownLists] ([ID], [TabsB]) VALUES (21, 7);
INSERT INTO [PullDownLists] ([ID], [4]) VALUES (22, 'OnHold');
INSERT INTO [PullDownLists] ([ID], [Tabs], [TabsB]) VALUES (25, 'Task List', 8);
INSERT INTO [PullDownLists] ([ID], [Tabs], [TabsB]) VALUES (26, 'Image Maps', 8);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [46]) VALUES (1, 'Active "Record of Drawing" Project List', 'rptActiveProjects', 'R', 1, 0);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [46]) VALUES (24, 'Time Card Report', 'rptTimeCard', 'R', 2, -1, 0);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [46]) VALUES (75, 'Weekly Time Sheet', 'rptWeeklyTimeSheet', 'R', 2, -1, 0);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category]) VALUES (76, 'Estimates(New Contacts) to Go Jobs', 'frmEstimateToGo', 'F', 1);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [42]) VALUES (77, 'Weekly Time Sheet Summary (Emp., Date, Project)', 'rptMMR', 'R', 2, -1, -1);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [46]) VALUES (90, 'Weekly Hours', 'frmReportWeeklyHours(Custom)', 'F', 2, -1);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [46]) VALUES (91, 'Weekly Hours, All Projects', 'frmReportWeeklyHoursAllProjects(Custom)', 'F', 2, -1);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [42]) VALUES (100, 'Project Billing/Payroll Comparison', 'rptProjectLabor', -1);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [42]) VALUES (101, 'CAD Order Report', 'frmReportCADOrderheader', -1);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [42]) VALUES (102, 'Weekly Payroll Summary OT Calculated Daily', 'rptWeeklySummaryDailyOvertime', 'F', 2, -1, 0);
INSERT INTO [tblReports] ([ID], [Report Types], [Report Name], [View], [Category], [By Date?], [42]) VALUES (103, 'Weekly Payroll Summary OT Calculated Weekly', 'rptWeeklySummaryWeeklyOvertime', 'F', 2, -1, 0);
INSERT INTO [tblProjectFieldAliases] ([ID], [Spare1], [Spare2], [Spare3], [Spare4], [Spare5], [Spare6], [Spare7], [Spare8], [Spare9], [Spare10])
    VALUES (1, 'Custom 1', 'Custom 2', 'Custom 3', 'Custom 4', 'Custom 5', 'Custom 6', 'Custom 7', 'Custom 8', 'Custom 9', 'Custom 10');
INSERT INTO [tblSiteCondCategory] ([CategoryID], [Category]) VALUES (1, 'Brush'), (2, 'Trees'), (3, 'Slope'), (4, 'Wetlands'), (5, 'Access'), (6, 'Improvements');
INSERT INTO [tblSiteCondValues] ([Condition], [ConditionValue], [CategoryID]) VALUES ('Dense', 1, 1), ('Heavy', 2, 2), ('Steep', 2, 3), ('Standing water', 3, 4), ('Gated', 1, 5), ('Buildings', 1, 6);
INSERT INTO [GlobalSettings] ([SettingName], [SettingValue]) VALUES ('DailyShutDownTime', ''), ('wcHoliday', '054'), ('wcSick', '056'), ('wcTimeOff', '057'),
    ('wcVacation', '054'), ('SpareFieldsTab', 'FEMA'), ('LastScheduleMessageDate', '1/1/1900');
INSERT INTO [tblMsgInterval] ([ID], [Interval]) VALUES (1, 'Once'), (2, 'Daily'), (3, 'Weekly'), (4, 'Bi-Weekly'), (5, 'Monthly'), (6, 'Quarterly'), (7, '6 Months'), (8, 'Yearly');
INSERT INTO [tblDocTypes] ([DocTypeID], [Description], [Extensions]) VALUES (0, 'Unknown File Type', '*.*'), (1, 'BRIROTEC Word Documents', '*.ptt;*.doc'),
    (2, 'BRIROTEC Word Invoices', '*.doc'), (3, 'Word Documents', '*.doc'), (4, 'Excel Documents', '*.xls'), (5, 'PDF Documents', '*.pdf'),
    (6, 'Web Documents', '*.htm;*.url'), (7, 'Image Files', '*.jpg;*.bmp;*.gif;*.png;*.tif'), (8, 'Email Messages', '*.msg'),
    (9, 'CAD Drawings', '*.dwg;*.dxf;*.flx'), (10, 'Video Files', '*.avi;*.mpg;*.mov'), (11, 'Audio Files', '*.mp3;*.wav;*.wma;*.mid');
INSERT INTO [tblCustomGeopoints] ([PushPinNumber], [Description], [Active]) VALUES (286, 'Custom 286', 0), (287, 'Custom 287', 0), (288, 'Custom 288', 0),
    (289, 'Custom 289', 0), (290, 'Custom 290', 0), (291, 'Custom 291', 0), (292, 'Custom 292', 0), (293, 'Custom 293', 0);
INSERT INTO [tblCommunications] ([ID]) VALUES (1);
INSERT INTO [tblHelpWalkthroughProgress] ([AlwaysOpenThis]) VALUES (-1);
