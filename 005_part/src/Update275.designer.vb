Partial Class Update275
    Inherits System.ComponentModel.Component

        'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


#Region " Component Designer generated code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

            'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

            'This call is required by the Component Designer.
        InitializeComponent()

            'Add any initialization after the InitializeComponent() call
    End Sub

        'NOTE: The following procedure is required by the Component Designer
        'It can be modified using the Component Designer.  
        'Do not modify it using the code editor.
    Friend WithEvents da_tblHelp As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents da_tblReports As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cmdDelete_tblReports As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdInsert_tblReports As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdSelect_tblReports As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdUpdate_tblReports As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdDelete_tblHelp As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdInsert_tblHelp As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdSelect_tblHelp As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdUpdate_tblHelp As System.Data.OleDb.OleDbCommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.da_tblReports = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdDelete_tblReports = New System.Data.OleDb.OleDbCommand
        Me.cmdInsert_tblReports = New System.Data.OleDb.OleDbCommand
        Me.cmdSelect_tblReports = New System.Data.OleDb.OleDbCommand
        Me.cmdUpdate_tblReports = New System.Data.OleDb.OleDbCommand
        Me.da_tblHelp = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdDelete_tblHelp = New System.Data.OleDb.OleDbCommand
        Me.cmdInsert_tblHelp = New System.Data.OleDb.OleDbCommand
        Me.cmdSelect_tblHelp = New System.Data.OleDb.OleDbCommand
        Me.cmdUpdate_tblHelp = New System.Data.OleDb.OleDbCommand
        '
        'da_tblReports
        '
        Me.da_tblReports.DeleteCommand = Me.cmdDelete_tblReports
        Me.da_tblReports.InsertCommand = Me.cmdInsert_tblReports
        Me.da_tblReports.SelectCommand = Me.cmdSelect_tblReports
        Me.da_tblReports.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblReports", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("1", "1"), New System.Data.Common.DataColumnMapping("10", "10"), New System.Data.Common.DataColumnMapping("11", "11"), New System.Data.Common.DataColumnMapping("12", "12"), New System.Data.Common.DataColumnMapping("13", "13"), New System.Data.Common.DataColumnMapping("14", "14"), New System.Data.Common.DataColumnMapping("15", "15"), New System.Data.Common.DataColumnMapping("16", "16"), New System.Data.Common.DataColumnMapping("17", "17"), New System.Data.Common.DataColumnMapping("18", "18"), New System.Data.Common.DataColumnMapping("19", "19"), New System.Data.Common.DataColumnMapping("2", "2"), New System.Data.Common.DataColumnMapping("20", "20"), New System.Data.Common.DataColumnMapping("21", "21"), New System.Data.Common.DataColumnMapping("22", "22"), New System.Data.Common.DataColumnMapping("23", "23"), New System.Data.Common.DataColumnMapping("24", "24"), New System.Data.Common.DataColumnMapping("25", "25"), New System.Data.Common.DataColumnMapping("26", "26"), New System.Data.Common.DataColumnMapping("27", "27"), New System.Data.Common.DataColumnMapping("28", "28"), New System.Data.Common.DataColumnMapping("29", "29"), New System.Data.Common.DataColumnMapping("3", "3"), New System.Data.Common.DataColumnMapping("30", "30"), New System.Data.Common.DataColumnMapping("31", "31"), New System.Data.Common.DataColumnMapping("32", "32"), New System.Data.Common.DataColumnMapping("33", "33"), New System.Data.Common.DataColumnMapping("34", "34"), New System.Data.Common.DataColumnMapping("35", "35"), New System.Data.Common.DataColumnMapping("36", "36"), New System.Data.Common.DataColumnMapping("37", "37"), New System.Data.Common.DataColumnMapping("38", "38"), New System.Data.Common.DataColumnMapping("39", "39"), New System.Data.Common.DataColumnMapping("4", "4"), New System.Data.Common.DataColumnMapping("40", "40"), New System.Data.Common.DataColumnMapping("41", "41"), New System.Data.Common.DataColumnMapping("42", "42"), New System.Data.Common.DataColumnMapping("43", "43"), New System.Data.Common.DataColumnMapping("44", "44"), New System.Data.Common.DataColumnMapping("45", "45"), New System.Data.Common.DataColumnMapping("46", "46"), New System.Data.Common.DataColumnMapping("47", "47"), New System.Data.Common.DataColumnMapping("48", "48"), New System.Data.Common.DataColumnMapping("49", "49"), New System.Data.Common.DataColumnMapping("5", "5"), New System.Data.Common.DataColumnMapping("50", "50"), New System.Data.Common.DataColumnMapping("51", "51"), New System.Data.Common.DataColumnMapping("52", "52"), New System.Data.Common.DataColumnMapping("53", "53"), New System.Data.Common.DataColumnMapping("54", "54"), New System.Data.Common.DataColumnMapping("55", "55"), New System.Data.Common.DataColumnMapping("56", "56"), New System.Data.Common.DataColumnMapping("57", "57"), New System.Data.Common.DataColumnMapping("58", "58"), New System.Data.Common.DataColumnMapping("59", "59"), New System.Data.Common.DataColumnMapping("6", "6"), New System.Data.Common.DataColumnMapping("60", "60"), New System.Data.Common.DataColumnMapping("7", "7"), New System.Data.Common.DataColumnMapping("8", "8"), New System.Data.Common.DataColumnMapping("9", "9"), New System.Data.Common.DataColumnMapping("By Date?", "By Date?"), New System.Data.Common.DataColumnMapping("Category", "Category"), New System.Data.Common.DataColumnMapping("Employee?", "Employee?"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Party Chief?", "Party Chief?"), New System.Data.Common.DataColumnMapping("PassType", "PassType"), New System.Data.Common.DataColumnMapping("Password?", "Password?"), New System.Data.Common.DataColumnMapping("Project Manager?", "Project Manager?"), New System.Data.Common.DataColumnMapping("Project Name?", "Project Name?"), New System.Data.Common.DataColumnMapping("Report Name", "Report Name"), New System.Data.Common.DataColumnMapping("Report Types", "Report Types"), New System.Data.Common.DataColumnMapping("Sort By Field Work Required?", "Sort By Field Work Required?"), New System.Data.Common.DataColumnMapping("Sort By Office Required?", "Sort By Office Required?"), New System.Data.Common.DataColumnMapping("Sort By Status?", "Sort By Status?"), New System.Data.Common.DataColumnMapping("Survey Type", "Survey Type"), New System.Data.Common.DataColumnMapping("View", "View")})})
        Me.da_tblReports.UpdateCommand = Me.cmdUpdate_tblReports
        '
        'cmdDelete_tblReports
        '
        Me.cmdDelete_tblReports.CommandText = "DELETE FROM tblReports WHERE (ID = ?)"
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        '
        'cmdInsert_tblReports
        '
        Me.cmdInsert_tblReports.CommandText = "INSERT INTO tblReports([1], [10], [11], [12], [13], [14], [15], [16], [17], [18], [19], [2], [20], [21], [22], [23], [24], [25], [26], [27], [28], [29], [3], [30], [31], [32], [33], [34], [35], [36], [37], [38], [39], [4], [40], [41], [42], [43], [44], [45], [46], [47], [48], [49], [5], [50], [51], [52], [53], [54], [55], [56], [57], [58], [59], [6], [60], [7], [8], [9], [By Date?], Category, [Employee?], [Party Chief?], PassType, [Password?], [Project Manager?], [Project Name?], [Report Name], [Report Types], [Sort By Field Work Required?], [Sort By Office Required?], [Sort By Status?], [Survey Type], [View]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_", System.Data.OleDb.OleDbType.VarWChar, 50, "1"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_0", System.Data.OleDb.OleDbType.VarWChar, 50, "10"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_1", System.Data.OleDb.OleDbType.VarWChar, 0, "11"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_2", System.Data.OleDb.OleDbType.VarWChar, 0, "12"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_3", System.Data.OleDb.OleDbType.VarWChar, 0, "13"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_4", System.Data.OleDb.OleDbType.VarWChar, 0, "14"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_5", System.Data.OleDb.OleDbType.VarWChar, 0, "15"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_6", System.Data.OleDb.OleDbType.VarWChar, 0, "16"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_7", System.Data.OleDb.OleDbType.VarWChar, 0, "17"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_8", System.Data.OleDb.OleDbType.VarWChar, 0, "18"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_9", System.Data.OleDb.OleDbType.VarWChar, 0, "19"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_10", System.Data.OleDb.OleDbType.VarWChar, 50, "2"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_01", System.Data.OleDb.OleDbType.VarWChar, 0, "20"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_11", System.Data.OleDb.OleDbType.Integer, 0, "21"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_21", System.Data.OleDb.OleDbType.Integer, 0, "22"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_31", System.Data.OleDb.OleDbType.Integer, 0, "23"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_41", System.Data.OleDb.OleDbType.Integer, 0, "24"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_51", System.Data.OleDb.OleDbType.Integer, 0, "25"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_61", System.Data.OleDb.OleDbType.Integer, 0, "26"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_71", System.Data.OleDb.OleDbType.Integer, 0, "27"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_81", System.Data.OleDb.OleDbType.Integer, 0, "28"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_91", System.Data.OleDb.OleDbType.Integer, 0, "29"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_12", System.Data.OleDb.OleDbType.VarWChar, 50, "3"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_02", System.Data.OleDb.OleDbType.Integer, 0, "30"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_13", System.Data.OleDb.OleDbType.DBDate, 0, "31"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_22", System.Data.OleDb.OleDbType.DBDate, 0, "32"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_32", System.Data.OleDb.OleDbType.DBDate, 0, "33"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_42", System.Data.OleDb.OleDbType.DBDate, 0, "34"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_52", System.Data.OleDb.OleDbType.DBDate, 0, "35"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_62", System.Data.OleDb.OleDbType.DBDate, 0, "36"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_72", System.Data.OleDb.OleDbType.DBDate, 0, "37"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_82", System.Data.OleDb.OleDbType.DBDate, 0, "38"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_92", System.Data.OleDb.OleDbType.DBDate, 0, "39"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_14", System.Data.OleDb.OleDbType.VarWChar, 50, "4"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_03", System.Data.OleDb.OleDbType.DBDate, 0, "40"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_15", System.Data.OleDb.OleDbType.Boolean, 2, "41"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_23", System.Data.OleDb.OleDbType.Boolean, 2, "42"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_33", System.Data.OleDb.OleDbType.Boolean, 2, "43"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_43", System.Data.OleDb.OleDbType.Boolean, 2, "44"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_53", System.Data.OleDb.OleDbType.Boolean, 2, "45"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_63", System.Data.OleDb.OleDbType.Boolean, 2, "46"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_73", System.Data.OleDb.OleDbType.Boolean, 2, "47"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_83", System.Data.OleDb.OleDbType.Boolean, 2, "48"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_93", System.Data.OleDb.OleDbType.Boolean, 2, "49"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_16", System.Data.OleDb.OleDbType.VarWChar, 50, "5"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_04", System.Data.OleDb.OleDbType.Boolean, 2, "50"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_17", System.Data.OleDb.OleDbType.Currency, 0, "51"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_24", System.Data.OleDb.OleDbType.Currency, 0, "52"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_34", System.Data.OleDb.OleDbType.Currency, 0, "53"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_44", System.Data.OleDb.OleDbType.Currency, 0, "54"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_54", System.Data.OleDb.OleDbType.Currency, 0, "55"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_64", System.Data.OleDb.OleDbType.Currency, 0, "56"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_74", System.Data.OleDb.OleDbType.Currency, 0, "57"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_84", System.Data.OleDb.OleDbType.Currency, 0, "58"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_94", System.Data.OleDb.OleDbType.Currency, 0, "59"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_18", System.Data.OleDb.OleDbType.VarWChar, 50, "6"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_05", System.Data.OleDb.OleDbType.Currency, 0, "60"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_19", System.Data.OleDb.OleDbType.VarWChar, 50, "7"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_20", System.Data.OleDb.OleDbType.VarWChar, 50, "8"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_25", System.Data.OleDb.OleDbType.VarWChar, 50, "9"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("By_Date_", System.Data.OleDb.OleDbType.Boolean, 2, "By Date?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Category", System.Data.OleDb.OleDbType.Integer, 0, "Category"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Employee_", System.Data.OleDb.OleDbType.Boolean, 2, "Employee?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Party_Chief_", System.Data.OleDb.OleDbType.Boolean, 2, "Party Chief?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("PassType", System.Data.OleDb.OleDbType.VarWChar, 50, "PassType"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Password_", System.Data.OleDb.OleDbType.Boolean, 2, "Password?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Project_Manager_", System.Data.OleDb.OleDbType.Boolean, 2, "Project Manager?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Project_Name_", System.Data.OleDb.OleDbType.Boolean, 2, "Project Name?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Report_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Report Name"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Report_Types", System.Data.OleDb.OleDbType.VarWChar, 50, "Report Types"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Sort_By_Field_Work_Required_", System.Data.OleDb.OleDbType.Boolean, 2, "Sort By Field Work Required?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Sort_By_Office_Required_", System.Data.OleDb.OleDbType.Boolean, 2, "Sort By Office Required?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Sort_By_Status_", System.Data.OleDb.OleDbType.Boolean, 2, "Sort By Status?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Survey_Type", System.Data.OleDb.OleDbType.Boolean, 2, "Survey Type"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("View", System.Data.OleDb.OleDbType.VarWChar, 50, "View"))
        '
        'cmdSelect_tblReports
        '
        Me.cmdSelect_tblReports.CommandText = "SELECT [1], [10], [11], [12], [13], [14], [15], [16], [17], [18], [19], [2], [20], [21], [22], [23], [24], [25], [26], [27], [28], [29], [3], [30], [31], [32], [33], [34], [35], [36], [37], [38], [39], [4], [40], [41], [42], [43], [44], [45], [46], [47], [48], [49], [5], [50], [51], [52], [53], [54], [55], [56], [57], [58], [59], [6], [60], [7], [8], [9], [By Date?], Category, [Employee?], ID, [Party Chief?], PassType, [Password?], [Project Manager?], [Project Name?], [Report Name], [Report Types], [Sort By Field Work Required?], [Sort By Office Required?], [Sort By Status?], [Survey Type], [View] FROM tblReports"
        '
        'cmdUpdate_tblReports
        '
        Me.cmdUpdate_tblReports.CommandText = "UPDATE tblReports SET [1] = ?, [10] = ?, [11] = ?, [12] = ?, [13] = ?, [14] = ?, [15] = ?, [16] = ?, [17] = ?, [18] = ?, [19] = ?, [2] = ?, [20] = ?, [21] = ?, [22] = ?, [23] = ?, [24] = ?, [25] = ?, [26] = ?, [27] = ?, [28] = ?, [29] = ?, [3] = ?, [30] = ?, [31] = ?, [32] = ?, [33] = ?, [34] = ?, [35] = ?, [36] = ?, [37] = ?, [38] = ?, [39] = ?, [4] = ?, [40] = ?, [41] = ?, [42] = ?, [43] = ?, [44] = ?, [45] = ?, [46] = ?, [47] = ?, [48] = ?, [49] = ?, [5] = ?, [50] = ?, [51] = ?, [52] = ?, [53] = ?, [54] = ?, [55] = ?, [56] = ?, [57] = ?, [58] = ?, [59] = ?, [6] = ?, [60] = ?, [7] = ?, [8] = ?, [9] = ?, [By Date?] = ?, Category = ?, [Employee?] = ?, [Party Chief?] = ?, PassType = ?, [Password?] = ?, [Project Manager?] = ?, [Project Name?] = ?, [Report Name] = ?, [Report Types] = ?, [Sort By Field Work Required?] = ?, [Sort By Office Required?] = ?, [Sort By Status?] = ?, [Survey Type] = ?, [View] = ? WHERE (ID = ?)"
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_", System.Data.OleDb.OleDbType.VarWChar, 50, "1"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_0", System.Data.OleDb.OleDbType.VarWChar, 50, "10"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_1", System.Data.OleDb.OleDbType.VarWChar, 0, "11"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_2", System.Data.OleDb.OleDbType.VarWChar, 0, "12"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_3", System.Data.OleDb.OleDbType.VarWChar, 0, "13"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_4", System.Data.OleDb.OleDbType.VarWChar, 0, "14"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_5", System.Data.OleDb.OleDbType.VarWChar, 0, "15"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_6", System.Data.OleDb.OleDbType.VarWChar, 0, "16"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_7", System.Data.OleDb.OleDbType.VarWChar, 0, "17"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_8", System.Data.OleDb.OleDbType.VarWChar, 0, "18"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_9", System.Data.OleDb.OleDbType.VarWChar, 0, "19"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_10", System.Data.OleDb.OleDbType.VarWChar, 50, "2"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_01", System.Data.OleDb.OleDbType.VarWChar, 0, "20"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_11", System.Data.OleDb.OleDbType.Integer, 0, "21"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_21", System.Data.OleDb.OleDbType.Integer, 0, "22"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_31", System.Data.OleDb.OleDbType.Integer, 0, "23"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_41", System.Data.OleDb.OleDbType.Integer, 0, "24"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_51", System.Data.OleDb.OleDbType.Integer, 0, "25"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_61", System.Data.OleDb.OleDbType.Integer, 0, "26"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_71", System.Data.OleDb.OleDbType.Integer, 0, "27"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_81", System.Data.OleDb.OleDbType.Integer, 0, "28"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_91", System.Data.OleDb.OleDbType.Integer, 0, "29"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_12", System.Data.OleDb.OleDbType.VarWChar, 50, "3"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_02", System.Data.OleDb.OleDbType.Integer, 0, "30"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_13", System.Data.OleDb.OleDbType.DBDate, 0, "31"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_22", System.Data.OleDb.OleDbType.DBDate, 0, "32"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_32", System.Data.OleDb.OleDbType.DBDate, 0, "33"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_42", System.Data.OleDb.OleDbType.DBDate, 0, "34"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_52", System.Data.OleDb.OleDbType.DBDate, 0, "35"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_62", System.Data.OleDb.OleDbType.DBDate, 0, "36"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_72", System.Data.OleDb.OleDbType.DBDate, 0, "37"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_82", System.Data.OleDb.OleDbType.DBDate, 0, "38"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_92", System.Data.OleDb.OleDbType.DBDate, 0, "39"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_14", System.Data.OleDb.OleDbType.VarWChar, 50, "4"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_03", System.Data.OleDb.OleDbType.DBDate, 0, "40"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_15", System.Data.OleDb.OleDbType.Boolean, 2, "41"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_23", System.Data.OleDb.OleDbType.Boolean, 2, "42"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_33", System.Data.OleDb.OleDbType.Boolean, 2, "43"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_43", System.Data.OleDb.OleDbType.Boolean, 2, "44"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_53", System.Data.OleDb.OleDbType.Boolean, 2, "45"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_63", System.Data.OleDb.OleDbType.Boolean, 2, "46"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_73", System.Data.OleDb.OleDbType.Boolean, 2, "47"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_83", System.Data.OleDb.OleDbType.Boolean, 2, "48"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_93", System.Data.OleDb.OleDbType.Boolean, 2, "49"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_16", System.Data.OleDb.OleDbType.VarWChar, 50, "5"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_04", System.Data.OleDb.OleDbType.Boolean, 2, "50"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_17", System.Data.OleDb.OleDbType.Currency, 0, "51"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_24", System.Data.OleDb.OleDbType.Currency, 0, "52"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_34", System.Data.OleDb.OleDbType.Currency, 0, "53"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_44", System.Data.OleDb.OleDbType.Currency, 0, "54"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_54", System.Data.OleDb.OleDbType.Currency, 0, "55"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_64", System.Data.OleDb.OleDbType.Currency, 0, "56"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_74", System.Data.OleDb.OleDbType.Currency, 0, "57"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_84", System.Data.OleDb.OleDbType.Currency, 0, "58"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_94", System.Data.OleDb.OleDbType.Currency, 0, "59"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_18", System.Data.OleDb.OleDbType.VarWChar, 50, "6"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_05", System.Data.OleDb.OleDbType.Currency, 0, "60"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_19", System.Data.OleDb.OleDbType.VarWChar, 50, "7"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_20", System.Data.OleDb.OleDbType.VarWChar, 50, "8"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_25", System.Data.OleDb.OleDbType.VarWChar, 50, "9"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("By_Date_", System.Data.OleDb.OleDbType.Boolean, 2, "By Date?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Category", System.Data.OleDb.OleDbType.Integer, 0, "Category"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Employee_", System.Data.OleDb.OleDbType.Boolean, 2, "Employee?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Party_Chief_", System.Data.OleDb.OleDbType.Boolean, 2, "Party Chief?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("PassType", System.Data.OleDb.OleDbType.VarWChar, 50, "PassType"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Password_", System.Data.OleDb.OleDbType.Boolean, 2, "Password?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Project_Manager_", System.Data.OleDb.OleDbType.Boolean, 2, "Project Manager?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Project_Name_", System.Data.OleDb.OleDbType.Boolean, 2, "Project Name?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Report_Name", System.Data.OleDb.OleDbType.VarWChar, 50, "Report Name"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Report_Types", System.Data.OleDb.OleDbType.VarWChar, 50, "Report Types"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Sort_By_Field_Work_Required_", System.Data.OleDb.OleDbType.Boolean, 2, "Sort By Field Work Required?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Sort_By_Office_Required_", System.Data.OleDb.OleDbType.Boolean, 2, "Sort By Office Required?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Sort_By_Status_", System.Data.OleDb.OleDbType.Boolean, 2, "Sort By Status?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Survey_Type", System.Data.OleDb.OleDbType.Boolean, 2, "Survey Type"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("View", System.Data.OleDb.OleDbType.VarWChar, 50, "View"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        '
        'da_tblHelp
        '
        Me.da_tblHelp.DeleteCommand = Me.cmdDelete_tblHelp
        Me.da_tblHelp.InsertCommand = Me.cmdInsert_tblHelp
        Me.da_tblHelp.SelectCommand = Me.cmdSelect_tblHelp
        Me.da_tblHelp.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblHelp", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Help", "Help"), New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Subject", "Subject"), New System.Data.Common.DataColumnMapping("Type", "Type")})})
        Me.da_tblHelp.UpdateCommand = Me.cmdUpdate_tblHelp
        '
        'cmdDelete_tblHelp
        '
        Me.cmdDelete_tblHelp.CommandText = "DELETE FROM tblHelp WHERE (ID = ?)"
        Me.cmdDelete_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        '
        'cmdInsert_tblHelp
        '
        Me.cmdInsert_tblHelp.CommandText = "INSERT INTO tblHelp(Help, Subject, Type) VALUES (?, ?, ?)"
        Me.cmdInsert_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Help", System.Data.OleDb.OleDbType.VarWChar, 0, "Help"))
        Me.cmdInsert_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Subject", System.Data.OleDb.OleDbType.VarWChar, 200, "Subject"))
        Me.cmdInsert_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Type", System.Data.OleDb.OleDbType.VarWChar, 50, "Type"))
        '
        'cmdSelect_tblHelp
        '
        Me.cmdSelect_tblHelp.CommandText = "SELECT Help, ID, Subject, Type FROM tblHelp"
        '
        'cmdUpdate_tblHelp
        '
        Me.cmdUpdate_tblHelp.CommandText = "UPDATE tblHelp SET Help = ?, Subject = ?, Type = ? WHERE (ID = ?)"
        Me.cmdUpdate_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Help", System.Data.OleDb.OleDbType.VarWChar, 0, "Help"))
        Me.cmdUpdate_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Subject", System.Data.OleDb.OleDbType.VarWChar, 200, "Subject"))
        Me.cmdUpdate_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Type", System.Data.OleDb.OleDbType.VarWChar, 50, "Type"))
        Me.cmdUpdate_tblHelp.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))

    End Sub

#End Region

End Class
