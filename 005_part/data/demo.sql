-- Demo database: run after schema.sql. The registration row names the demo company (PTPADO.IsDemo);
-- it carries no registration key. The rows date from the week of 3/7/2005, the demo's fixed Monday.
UPDATE [tblMyCompanyInformation] SET [CompanyName] = 'Demo Company Name', [Owner] = 'Demo User', [Seats] = 2,
    [Address] = '100 Main Street', [City] = 'Springfield', [StateOrProvince] = 'OR', [PostalCode] = '97477',
    [PhoneNumber] = '5415550100', [FaxNumber] = '5415550101', [Email] = 'office@example.com', [Website] = 'www.example.com'
    WHERE [SetupID] = 1;
INSERT INTO [tblEmployees] ([FirstName], [LastName], [Password], [Project Manager?], [Party Chief?], [Employee?], [Projects])
    VALUES ('Pat', 'Manager', 'demo', -1, 0, -1, -1), ('Chris', 'Chief', 'demo', 0, -1, -1, 0);
INSERT INTO [tblContacts] ([ID], [Last Name], [First Name], [Business], [Address], [City], [State], [Zip])
    VALUES (1, 'Smith', 'Jordan', NULL, '12 Oak Lane', 'Springfield', 'OR', '97477'),
           (2, 'Lee', 'Dana', 'Lee Builders', '40 Mill Road', 'Eugene', 'OR', '97401');
INSERT INTO [tblProjects] ([ProjectID], [Project Name], [contact1], [Site Address], [Site City], [Site State], [Site Zip], [Price], [Go Date], [Site Brush?], [Site Trees?])
    VALUES (1, 'Smith Boundary Survey', 1, '12 Oak Lane', 'Springfield', 'OR', '97477', 1200, '2005-03-07 00:00:00', 'Dense', NULL),
           (2, NULL, 2, '40 Mill Road', 'Eugene', 'OR', '97401', 3500, '2005-03-08 00:00:00', NULL, 'Heavy');
INSERT INTO [tblSiteConditions] ([ProjectID], [CategoryID], [Condition], [ConditionValue], [ConditionCoverage]) VALUES (1, 1, 'Dense', 0, 0), (2, 2, 'Heavy', 0, 0);
INSERT INTO [Table4] ([21], [22]) VALUES (1, 1), (2, 2);
INSERT INTO [tblInvoices] ([InvoiceID], [Project ID], [Type], [Description], [InvoiceDate], [Contract Lump/Sum Billed], [Contract Hourly Billed], [Extra Lump/Sum Billed], [Extra Hourly Billed],
        [Contract Lump/Sum Paid], [Contract Hourly Paid], [Extra Lump/Sum Paid], [Extra Hourly Paid], [Invoiced?], [Paid?], [21])
    VALUES (1, 1, 'Debit', 'Boundary survey', '2005-03-11 00:00:00', 1200, 0, 0, 0, 0, 0, 0, 0, -1, 0, 2);
INSERT INTO [tblTimeBilled] ([Project ID], [Type of Work ID], [Adjusted], [51], [Verified], [Crew#], [BillingDate])
    VALUES (1, 2, 6, 95, -1, 1, '2005-03-07 00:00:00'), (2, 4, 4, 95, -1, 1, '2005-03-08 00:00:00');
INSERT INTO [tblExpenses] ([ProjectID], [Total]) VALUES (1, 45);
INSERT INTO [tblMonuments] ([PointName], [Latitude], [Longitude], [Northing], [Easting], [MonumentType])
    VALUES ('SP-1', '44.0462', '-123.0220', 872101.12, 4251009.87, 'Brass cap');
