''' <summary>
''' Upgrades the backend database from version 2.75 to 2.76. It runs Update275 first when the
''' database is older, and reports progress through the three events.
''' </summary>
Public Class Update276
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding the component to the container lets the container dispose it along with its other
    ''' components. MyClass.New runs the parameterless constructor first, so the adapter and
    ''' commands already exist at this point.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent builds the tblReports adapter and its four commands. They get their
    ''' connection later, in Execute.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose call. A finalizer passes
        ' disposing as False and skips them.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents da_tblReports As System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Delete and update match on every original column value, so a row changed since it was read
    ''' affects zero rows and the adapter raises a concurrency exception.
    ''' </summary>
    Friend WithEvents cmdDelete_tblReports As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' OLE DB binds ? placeholders by position, so each command's parameters must stay in the same
    ''' order as the columns in its command text.
    ''' </summary>
    Friend WithEvents cmdInsert_tblReports As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The select takes no parameters and returns the 76 tblReports columns in the same order that
    ''' the insert lists them. The table mapping maps each column to itself by name.
    ''' </summary>
    Friend WithEvents cmdSelect_tblReports As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The SET list binds current row values and the WHERE list binds Original values. Nullable
    ''' columns are bound twice, once for the equality test and once for the IS NULL test. Columns
    ''' 11 to 20 are not compared at all.
    ''' </summary>
    Friend WithEvents cmdUpdate_tblReports As System.Data.OleDb.OleDbCommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.da_tblReports = New System.Data.OleDb.OleDbDataAdapter
        Me.cmdDelete_tblReports = New System.Data.OleDb.OleDbCommand
        Me.cmdInsert_tblReports = New System.Data.OleDb.OleDbCommand
        Me.cmdSelect_tblReports = New System.Data.OleDb.OleDbCommand
        Me.cmdUpdate_tblReports = New System.Data.OleDb.OleDbCommand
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
        Me.cmdDelete_tblReports.CommandText = "DELETE FROM tblReports WHERE (ID = ?) AND ([1] = ? OR ? IS NULL AND [1] IS NULL) AND ([10] = ? OR ? IS NULL AND [10] IS NULL) AND ([2] = ? OR ? IS NULL AND [2] IS NULL) AND ([21] = ? OR ? IS NULL AND [21] IS NULL) AND ([22] = ? OR ? IS NULL AND [22] IS NULL) AND ([23] = ? OR ? IS NULL AND [23] IS NULL) AND ([24] = ? OR ? IS NULL AND [24] IS NULL) AND ([25] = ? OR ? IS NULL AND [25] IS NULL) AND ([26] = ? OR ? IS NULL AND [26] IS NULL) AND ([27] = ? OR ? IS NULL AND [27] IS NULL) AND ([28] = ? OR ? IS NULL AND [28] IS NULL) AND ([29] = ? OR ? IS NULL AND [29] IS NULL) AND ([3] = ? OR ? IS NULL AND [3] IS NULL) AND ([30] = ? OR ? IS NULL AND [30] IS NULL) AND ([31] = ? OR ? IS NULL AND [31] IS NULL) AND ([32] = ? OR ? IS NULL AND [32] IS NULL) AND ([33] = ? OR ? IS NULL AND [33] IS NULL) AND ([34] = ? OR ? IS NULL AND [34] IS NULL) AND ([35] = ? OR ? IS NULL AND [35] IS NULL) AND ([36] = ? OR ? IS NULL AND [36] IS NULL) AND ([37] = ? OR ? IS NULL AND [37] IS NULL) AND ([38] = ? OR ? IS NULL AND [38] IS NULL) AND ([39] = ? OR ? IS NULL AND [39] IS NULL) AND ([4] = ? OR ? IS NULL AND [4] IS NULL) AND ([40] = ? OR ? IS NULL AND [40] IS NULL) AND ([41] = ?) AND ([42] = ?) AND ([43] = ?) AND ([44] = ?) AND ([45] = ?) AND ([46] = ?) AND ([47] = ?) AND ([48] = ?) AND ([49] = ?) AND ([5] = ? OR ? IS NULL AND [5] IS NULL) AND ([50] = ?) AND ([51] = ? OR ? IS NULL AND [51] IS NULL) AND ([52] = ? OR ? IS NULL AND [52] IS NULL) AND ([53] = ? OR ? IS NULL AND [53] IS NULL) AND ([54] = ? OR ? IS NULL AND [54] IS NULL) AND ([55] = ? OR ? IS NULL AND [55] IS NULL) AND ([56] = ? OR ? IS NULL AND [56] IS NULL) AND ([57] = ? OR ? IS NULL AND [57] IS NULL) AND ([58] = ? OR ? IS NULL AND [58] IS NULL) AND ([59] = ? OR ? IS NULL AND [59] IS NULL) AND ([6] = ? OR ? IS NULL AND [6] IS NULL) AND ([60] = ? OR ? IS NULL AND [60] IS NULL) AND ([7] = ? OR ? IS NULL AND [7] IS NULL) AND ([8] = ? OR ? IS NULL AND [8] IS NULL) AND ([9] = ? OR ? IS NULL AND [9] IS NULL) AND ([By Date?] = ?) AND (Category = ? OR ? IS NULL AND Category IS NULL) AND ([Employee?] = ?) AND ([Party Chief?] = ?) AND (PassType = ? OR ? IS NULL AND PassType IS NULL) AND ([Password?] = ?) AND ([Project Manager?] = ?) AND ([Project Name?] = ?) AND ([Report Name] = ? OR ? IS NULL AND [Report Name] IS NULL) AND ([Report Types] = ? OR ? IS NULL AND [Report Types] IS NULL) AND ([Sort By Field Work Required?] = ?) AND ([Sort By Office Required?] = ?) AND ([Sort By Status?] = ?) AND ([Survey Type] = ?) AND ([View] = ? OR ? IS NULL AND [View] IS NULL)"
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__0", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__01", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__11", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "21", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__12", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "21", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__21", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "22", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__22", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "22", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__31", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "23", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__32", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "23", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__4", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "24", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__41", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "24", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__5", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "25", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__51", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "25", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__6", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "26", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__61", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "26", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__7", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "27", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__71", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "27", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__8", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "28", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__81", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "28", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__9", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "29", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__91", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "29", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__10", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__13", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__02", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "30", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__03", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "30", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__14", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "31", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__15", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "31", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__23", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "32", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__24", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "32", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__33", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "33", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__34", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "33", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__42", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "34", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__43", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "34", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__52", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "35", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__53", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "35", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__62", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "36", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__63", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "36", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__72", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "37", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__73", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "37", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__82", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "38", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__83", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "38", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__92", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "39", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__93", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "39", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__16", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__17", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__04", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "40", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__05", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "40", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__18", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "41", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__25", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "42", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__35", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "43", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__44", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "44", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__54", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "45", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__64", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "46", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__74", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "47", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__84", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "48", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__94", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "49", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__19", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__20", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__06", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "50", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__110", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "51", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__111", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "51", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__26", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "52", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__27", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "52", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__36", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "53", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__37", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "53", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__45", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "54", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__46", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "54", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__55", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "55", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__56", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "55", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__65", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "56", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__66", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "56", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__75", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "57", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__76", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "57", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__85", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "58", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__86", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "58", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__95", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "59", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__96", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "59", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__28", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__29", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__07", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "60", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__08", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "60", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__30", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__38", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__39", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__40", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__47", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__48", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_By_Date_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "By Date?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Category", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Category1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Employee_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Employee?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Party_Chief_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Party Chief?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PassType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PassType", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PassType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PassType", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Password_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Password?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Project_Manager_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Project Manager?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Project_Name_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Project Name?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Name", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Name", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Types", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Types", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Types1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Types", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Sort_By_Field_Work_Required_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sort By Field Work Required?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Sort_By_Office_Required_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sort By Office Required?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Sort_By_Status_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sort By Status?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Survey_Type", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Survey Type", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_View", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "View", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_View1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "View", System.Data.DataRowVersion.Original, Nothing))
        '
        'cmdInsert_tblReports
        '
        Me.cmdInsert_tblReports.CommandText = "INSERT INTO tblReports([1], [10], [11], [12], [13], [14], [15], [16], [17], [18], [19], [2], [20], [21], [22], [23], [24], [25], [26], [27], [28], [29], [3], [30], [31], [32], [33], [34], [35], [36], [37], [38], [39], [4], [40], [41], [42], [43], [44], [45], [46], [47], [48], [49], [5], [50], [51], [52], [53], [54], [55], [56], [57], [58], [59], [6], [60], [7], [8], [9], [By Date?], Category, [Employee?], ID, [Party Chief?], PassType, [Password?], [Project Manager?], [Project Name?], [Report Name], [Report Types], [Sort By Field Work Required?], [Sort By Office Required?], [Sort By Status?], [Survey Type], [View]) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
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
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_11", System.Data.OleDb.OleDbType.[Integer], 0, "21"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_21", System.Data.OleDb.OleDbType.[Integer], 0, "22"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_31", System.Data.OleDb.OleDbType.[Integer], 0, "23"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_41", System.Data.OleDb.OleDbType.[Integer], 0, "24"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_51", System.Data.OleDb.OleDbType.[Integer], 0, "25"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_61", System.Data.OleDb.OleDbType.[Integer], 0, "26"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_71", System.Data.OleDb.OleDbType.[Integer], 0, "27"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_81", System.Data.OleDb.OleDbType.[Integer], 0, "28"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_91", System.Data.OleDb.OleDbType.[Integer], 0, "29"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_12", System.Data.OleDb.OleDbType.VarWChar, 50, "3"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_02", System.Data.OleDb.OleDbType.[Integer], 0, "30"))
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
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Category", System.Data.OleDb.OleDbType.[Integer], 0, "Category"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Employee_", System.Data.OleDb.OleDbType.Boolean, 2, "Employee?"))
        Me.cmdInsert_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.[Integer], 0, "ID"))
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
        Me.cmdUpdate_tblReports.CommandText = "UPDATE tblReports SET [1] = ?, [10] = ?, [11] = ?, [12] = ?, [13] = ?, [14] = ?, [15] = ?, [16] = ?, [17] = ?, [18] = ?, [19] = ?, [2] = ?, [20] = ?, [21] = ?, [22] = ?, [23] = ?, [24] = ?, [25] = ?, [26] = ?, [27] = ?, [28] = ?, [29] = ?, [3] = ?, [30] = ?, [31] = ?, [32] = ?, [33] = ?, [34] = ?, [35] = ?, [36] = ?, [37] = ?, [38] = ?, [39] = ?, [4] = ?, [40] = ?, [41] = ?, [42] = ?, [43] = ?, [44] = ?, [45] = ?, [46] = ?, [47] = ?, [48] = ?, [49] = ?, [5] = ?, [50] = ?, [51] = ?, [52] = ?, [53] = ?, [54] = ?, [55] = ?, [56] = ?, [57] = ?, [58] = ?, [59] = ?, [6] = ?, [60] = ?, [7] = ?, [8] = ?, [9] = ?, [By Date?] = ?, Category = ?, [Employee?] = ?, ID = ?, [Party Chief?] = ?, PassType = ?, [Password?] = ?, [Project Manager?] = ?, [Project Name?] = ?, [Report Name] = ?, [Report Types] = ?, [Sort By Field Work Required?] = ?, [Sort By Office Required?] = ?, [Sort By Status?] = ?, [Survey Type] = ?, [View] = ? WHERE (ID = ?) AND ([1] = ? OR ? IS NULL AND [1] IS NULL) AND ([10] = ? OR ? IS NULL AND [10] IS NULL) AND ([2] = ? OR ? IS NULL AND [2] IS NULL) AND ([21] = ? OR ? IS NULL AND [21] IS NULL) AND ([22] = ? OR ? IS NULL AND [22] IS NULL) AND ([23] = ? OR ? IS NULL AND [23] IS NULL) AND ([24] = ? OR ? IS NULL AND [24] IS NULL) AND ([25] = ? OR ? IS NULL AND [25] IS NULL) AND ([26] = ? OR ? IS NULL AND [26] IS NULL) AND ([27] = ? OR ? IS NULL AND [27] IS NULL) AND ([28] = ? OR ? IS NULL AND [28] IS NULL) AND ([29] = ? OR ? IS NULL AND [29] IS NULL) AND ([3] = ? OR ? IS NULL AND [3] IS NULL) AND ([30] = ? OR ? IS NULL AND [30] IS NULL) AND ([31] = ? OR ? IS NULL AND [31] IS NULL) AND ([32] = ? OR ? IS NULL AND [32] IS NULL) AND ([33] = ? OR ? IS NULL AND [33] IS NULL) AND ([34] = ? OR ? IS NULL AND [34] IS NULL) AND ([35] = ? OR ? IS NULL AND [35] IS NULL) AND ([36] = ? OR ? IS NULL AND [36] IS NULL) AND ([37] = ? OR ? IS NULL AND [37] IS NULL) AND ([38] = ? OR ? IS NULL AND [38] IS NULL) AND ([39] = ? OR ? IS NULL AND [39] IS NULL) AND ([4] = ? OR ? IS NULL AND [4] IS NULL) AND ([40] = ? OR ? IS NULL AND [40] IS NULL) AND ([41] = ?) AND ([42] = ?) AND ([43] = ?) AND ([44] = ?) AND ([45] = ?) AND ([46] = ?) AND ([47] = ?) AND ([48] = ?) AND ([49] = ?) AND ([5] = ? OR ? IS NULL AND [5] IS NULL) AND ([50] = ?) AND ([51] = ? OR ? IS NULL AND [51] IS NULL) AND ([52] = ? OR ? IS NULL AND [52] IS NULL) AND ([53] = ? OR ? IS NULL AND [53] IS NULL) AND ([54] = ? OR ? IS NULL AND [54] IS NULL) AND ([55] = ? OR ? IS NULL AND [55] IS NULL) AND ([56] = ? OR ? IS NULL AND [56] IS NULL) AND ([57] = ? OR ? IS NULL AND [57] IS NULL) AND ([58] = ? OR ? IS NULL AND [58] IS NULL) AND ([59] = ? OR ? IS NULL AND [59] IS NULL) AND ([6] = ? OR ? IS NULL AND [6] IS NULL) AND ([60] = ? OR ? IS NULL AND [60] IS NULL) AND ([7] = ? OR ? IS NULL AND [7] IS NULL) AND ([8] = ? OR ? IS NULL AND [8] IS NULL) AND ([9] = ? OR ? IS NULL AND [9] IS NULL) AND ([By Date?] = ?) AND (Category = ? OR ? IS NULL AND Category IS NULL) AND ([Employee?] = ?) AND ([Party Chief?] = ?) AND (PassType = ? OR ? IS NULL AND PassType IS NULL) AND ([Password?] = ?) AND ([Project Manager?] = ?) AND ([Project Name?] = ?) AND ([Report Name] = ? OR ? IS NULL AND [Report Name] IS NULL) AND ([Report Types] = ? OR ? IS NULL AND [Report Types] IS NULL) AND ([Sort By Field Work Required?] = ?) AND ([Sort By Office Required?] = ?) AND ([Sort By Status?] = ?) AND ([Survey Type] = ?) AND ([View] = ? OR ? IS NULL AND [View] IS NULL)"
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
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_11", System.Data.OleDb.OleDbType.[Integer], 0, "21"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_21", System.Data.OleDb.OleDbType.[Integer], 0, "22"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_31", System.Data.OleDb.OleDbType.[Integer], 0, "23"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_41", System.Data.OleDb.OleDbType.[Integer], 0, "24"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_51", System.Data.OleDb.OleDbType.[Integer], 0, "25"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_61", System.Data.OleDb.OleDbType.[Integer], 0, "26"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_71", System.Data.OleDb.OleDbType.[Integer], 0, "27"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_81", System.Data.OleDb.OleDbType.[Integer], 0, "28"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_91", System.Data.OleDb.OleDbType.[Integer], 0, "29"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_12", System.Data.OleDb.OleDbType.VarWChar, 50, "3"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("_02", System.Data.OleDb.OleDbType.[Integer], 0, "30"))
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
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Category", System.Data.OleDb.OleDbType.[Integer], 0, "Category"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Employee_", System.Data.OleDb.OleDbType.Boolean, 2, "Employee?"))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.[Integer], 0, "ID"))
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
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "1", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__0", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__01", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "10", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "2", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__11", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "21", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__12", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "21", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__21", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "22", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__22", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "22", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__31", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "23", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__32", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "23", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__4", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "24", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__41", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "24", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__5", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "25", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__51", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "25", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__6", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "26", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__61", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "26", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__7", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "27", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__71", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "27", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__8", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "28", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__81", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "28", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__9", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "29", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__91", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "29", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__10", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__13", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "3", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__02", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "30", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__03", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "30", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__14", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "31", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__15", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "31", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__23", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "32", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__24", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "32", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__33", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "33", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__34", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "33", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__42", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "34", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__43", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "34", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__52", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "35", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__53", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "35", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__62", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "36", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__63", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "36", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__72", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "37", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__73", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "37", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__82", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "38", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__83", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "38", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__92", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "39", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__93", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "39", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__16", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__17", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "4", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__04", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "40", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__05", System.Data.OleDb.OleDbType.DBDate, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "40", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__18", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "41", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__25", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "42", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__35", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "43", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__44", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "44", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__54", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "45", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__64", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "46", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__74", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "47", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__84", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "48", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__94", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "49", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__19", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__20", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "5", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__06", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "50", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__110", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "51", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__111", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "51", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__26", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "52", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__27", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "52", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__36", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "53", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__37", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "53", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__45", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "54", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__46", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "54", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__55", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "55", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__56", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "55", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__65", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "56", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__66", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "56", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__75", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "57", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__76", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "57", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__85", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "58", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__86", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "58", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__95", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "59", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__96", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "59", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__28", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__29", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "6", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__07", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "60", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__08", System.Data.OleDb.OleDbType.Currency, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "60", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__30", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__38", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "7", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__39", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__40", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "8", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__47", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original__48", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "9", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_By_Date_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "By Date?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Category", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Category1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Employee_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Employee?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Party_Chief_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Party Chief?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PassType", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PassType", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PassType1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PassType", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Password_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Password?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Project_Manager_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Project Manager?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Project_Name_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Project Name?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Name", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Name", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Name1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Name", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Types", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Types", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Report_Types1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Report Types", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Sort_By_Field_Work_Required_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sort By Field Work Required?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Sort_By_Office_Required_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sort By Office Required?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Sort_By_Status_", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Sort By Status?", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Survey_Type", System.Data.OleDb.OleDbType.Boolean, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Survey Type", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_View", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "View", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdate_tblReports.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_View1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "View", System.Data.DataRowVersion.Original, Nothing))

    End Sub

#End Region


#Region " Custom Code "


    ''' <summary>
    ''' Created only when the stored version is older than MINVERSION. WithEvents routes its three
    ''' events into _UpdatePrevious_UpdateEvents.
    ''' </summary>
    Private WithEvents _UpdatePrevious As Update275
    ''' <summary>
    ''' Raised exactly once per Execute call, from its Finally block, including on the early-return
    ''' paths.
    ''' </summary>
    Public Event UpdateComplete(ByVal StatusText As String)
    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateStart(ByVal StatusText As String)
    Private _BackendDB As String
    Private _SystemDB As String
    ''' <summary>
    ''' Shared by every private step. Execute creates it and its Finally block sets it back to
    ''' Nothing, so the private steps only work during Execute.
    ''' </summary>
    Private _OLEDBConnection As OleDb.OleDbConnection
    ''' <summary>
    ''' Nothing means no failure so far. Execute's step checks and its return value all depend on
    ''' this field.
    ''' </summary>
    Private _FailedMessage As String
    ''' <summary>
    ''' The version this step expects to start from. Older databases are brought up to it first.
    ''' </summary>
    Private Const MINVERSION As String = "2.75"
    ''' <summary>
    ''' Holds the version read at the start of the last Execute call.
    ''' </summary>
    Private _CurrentVersion As String

    ''' <summary>
    ''' Must be set before Execute. It is passed to App.ConnectionString and is copied to Update275
    ''' when an earlier step is needed.
    ''' </summary>
    Public Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property

    Public Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing after a successful Execute. Otherwise it holds the message of the first failing step
    ''' or exception.
    ''' </summary>
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

    ''' <summary>
    ''' Runs five table changes in a fixed order and returns True only when each one returned True.
    ''' The first False stops the rest.
    ''' </summary>
    Private Function pUpdateTableStructures() As Boolean
        Dim E As System.Exception

        RaiseEvent UpdateProgress("Version 2.76: Updating table structures...")
        Try


            ' Exit Try leaves the function without a Return, so VB returns the Boolean default,
            ' False.
            If Not pUpdateMonumentsTable() Then Exit Try

            If Not pUpdateReportsTable() Then Exit Try

            If Not pUpdateInvoicesTable() Then Exit Try

            If Not pUpdateCrewScheduleTable() Then Exit Try

            ' PullDownLists gains its datum and method columns here, before pUpdatePullDownLists
            ' writes to them.
            If Not pUpdatePullDownListsTable() Then Exit Try

            Return True
        Catch E
            ' Exceptions from the table helpers pass up to Execute, whose Catch turns the message
            ' into FailedMessage.
            Throw E
        End Try
    End Function


    ''' <summary>
    ''' Replaces the whole contents of tblReports with rows read from an embedded XML resource,
    ''' using the designer-built adapter. It returns True or throws; it never returns False.
    ''' </summary>
    Private Function pUpdateReports() As Boolean
        Dim E As System.Exception
        Dim mOpenDataBase As Boolean

        Dim ReportsCommand As New OleDb.OleDbCommand("DELETE FROM tblReports", _OLEDBConnection)
        Dim ReportsDS As New DataSet
        Dim ReportsDB As Update276Dataset = New Update276Dataset

        RaiseEvent UpdateProgress("Version 2.76: Updating reports...")
        Try
            ' The connection is closed again only if this method opened it.
            mOpenDataBase = (_OLEDBConnection.State = ConnectionState.Closed)
            If mOpenDataBase Then
                _OLEDBConnection.Open()
            End If

            ' All existing report rows are removed, so every report row afterwards comes from the
            ' embedded XML.
            ReportsCommand.ExecuteNonQuery()

            ' This returns Nothing when no resource has this exact manifest name, and ReadXml then
            ' fails.
            Dim resourceStream As IO.Stream = (System.Reflection.Assembly.GetExecutingAssembly).GetManifestResourceStream("ReportsUpdate276.xml")
            ' ReadXml builds the table and its columns from the XML itself. ImportRow later
            ' matches these columns to the typed table by name, so the element names must match
            ' the tblReports columns.
            ReportsDS.ReadXml(resourceStream)
            resourceStream.Close()

            ' The DELETE has already run, so this fills no database rows.
            da_tblReports.Fill(ReportsDB.tblReports)

            ' If the XML contains no tblReports table, Tables returns Nothing and this line
            ' throws.
            For Each R As DataRow In ReportsDS.Tables("tblReports").Rows
                For Each C As DataColumn In ReportsDS.Tables("tblReports").Columns
                    If Not IsDBNull(R(C)) Then
                        ' The cast assumes string columns, as ReadXml infers when the XML carries
                        ' no schema. Empty text is sent as null because integer, date and currency
                        ' parameters cannot take an empty string.
                        If CType(R(C), String).Length = 0 Then
                            R(C) = DBNull.Value
                        End If
                    End If
                Next
                ' ImportRow keeps the row's state, and that state decides what Update sends for
                ' it.
                ReportsDB.tblReports.ImportRow(R)
            Next

            ' Update sends each imported row through the command that matches its row state. The
            ' insert command supplies ID, so inserted rows keep the IDs given in the XML.
            da_tblReports.Update(ReportsDB.tblReports)

        Catch E
            Throw E
        Finally
            Try
                If mOpenDataBase Then
                    _OLEDBConnection.Close()
                End If
            Catch

            End Try
        End Try

        Return True
    End Function


    ''' <summary>
    ''' Writes fixed values into three PullDownLists rows chosen by ID. It relies on
    ''' pUpdatePullDownListsTable having added the datum and method columns, and it returns True or
    ''' throws.
    ''' </summary>
    Private Function pUpdatePullDownLists() As Boolean
        Dim E As System.Exception
        Dim mOpenDataBase As Boolean

        Dim PullDownListsDB As Update276Dataset = New Update276Dataset

        RaiseEvent UpdateProgress("Version 2.76: Updating pulldown lists...")
        Try
            ' Same open-if-closed pattern as pUpdateReports. Execute does not open the connection
            ' itself, so each data step opens and closes it.
            mOpenDataBase = (_OLEDBConnection.State = ConnectionState.Closed)
            If mOpenDataBase Then
                _OLEDBConnection.Open()
            End If

            ' A row with a missing ID matches nothing. The affected-row count is not checked.
            Dim cmd As New OleDb.OleDbCommand("UPDATE PullDownLists SET [4] = 'OnHold' WHERE (ID = 22)", _OLEDBConnection)
            cmd.ExecuteNonQuery()

            cmd = New OleDb.OleDbCommand("UPDATE PullDownLists SET HorizontalDatum = '1991', VerticalDatum = '1927', HorizontalMethod = 'GPS', VerticalMethod = 'GPS' WHERE (ID = 1)", _OLEDBConnection)
            cmd.ExecuteNonQuery()

            cmd = New OleDb.OleDbCommand("UPDATE PullDownLists SET HorizontalMethod = 'Traverse', VerticalMethod = 'Differential Level' WHERE (ID = 2)", _OLEDBConnection)
            cmd.ExecuteNonQuery()

        Catch E
            Throw E
        Finally
            Try
                If mOpenDataBase Then
                    _OLEDBConnection.Close()
                End If
            Catch

            End Try
        End Try

        Return True
    End Function


    ''' <summary>
    ''' Each call passes the connection, the table, the column, a text column type and the size 255.
    ''' The first False ends the chain, and the function then returns False.
    ''' </summary>
    Private Function pUpdateMonumentsTable() As Boolean
        Dim E As System.Exception

        Try
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblMonuments", "HorizontalMethod", PTPADO.ColumnTypeEnum.TextColumnType, 255) Then Exit Try
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblMonuments", "VerticalMethod", PTPADO.ColumnTypeEnum.TextColumnType, 255) Then Exit Try
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblMonuments", "HorizontalDatum", PTPADO.ColumnTypeEnum.TextColumnType, 255) Then Exit Try
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblMonuments", "VerticalDatum", PTPADO.ColumnTypeEnum.TextColumnType, 255) Then Exit Try

            Return True
        Catch E
            Throw (E)
        End Try
    End Function


    Private Function pUpdateReportsTable() As Boolean
        Dim E As System.Exception

        Try
            ' Only the ID column of tblReports is altered here. This runs before pUpdateReports
            ' reloads that table with explicit IDs.
            If Not PTPADO.AlterColumn(_OLEDBConnection, "tblReports", "ID", PTPADO.ColumnTypeEnum.IntegerColumnType) Then Exit Try

            Return True
        Catch E
            Throw (E)
        End Try
    End Function

    Private Function pUpdateInvoicesTable() As Boolean
        Dim E As System.Exception

        Try
            ' False from AddColumn makes this function, and therefore pUpdateTableStructures,
            ' return False.
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblInvoices", "SentToAccounting", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Try

            Return True
        Catch E
            Throw (E)
        End Try
    End Function


    Private Function pUpdateCrewScheduleTable() As Boolean
        Dim E As System.Exception

        Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "tblCrewSchedule", "OnHold", PTPADO.ColumnTypeEnum.BooleanColumnType) Then Exit Try

            Return True
        Catch E
            Throw (E)
        End Try
    End Function

    Private Function pUpdatePullDownListsTable() As Boolean
        Dim E As System.Exception

        Try
            ' These calls pass no type or size, so each column gets whatever AddColumn uses when
            ' those are omitted.
            If Not PTPADO.AddColumn(_OLEDBConnection, "PullDownLists", "HorizontalDatum") Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "PullDownLists", "VerticalDatum") Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "PullDownLists", "HorizontalMethod") Then Exit Try
            If Not PTPADO.AddColumn(_OLEDBConnection, "PullDownLists", "VerticalMethod") Then Exit Try

            Return True
        Catch E
            Throw (E)
        End Try
    End Function

    ''' <summary>
    ''' Brings the database to 2.75 if needed, runs the three 2.76 steps while no failure is
    ''' recorded, then stamps the version. forceUpdate skips the version checks. The result is True
    ''' exactly when FailedMessage is still Nothing.
    ''' </summary>
    Public Function Execute(Optional ByVal forceUpdate As Boolean = False) As Boolean
        Dim E As Exception

        Try
            RaiseEvent UpdateStart("Version 2.76: Preparing to update...")
            ' The connection string is built from both database paths. The connection is not
            ' opened here.
            _OLEDBConnection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            ' The designer-built adapter commands have no connection until one is assigned here,
            ' and pUpdateReports needs them.
            cmdSelect_tblReports.Connection = _OLEDBConnection
            cmdDelete_tblReports.Connection = _OLEDBConnection
            cmdInsert_tblReports.Connection = _OLEDBConnection
            cmdUpdate_tblReports.Connection = _OLEDBConnection

            RaiseEvent UpdateProgress("Checking existing database version...")
            Dim mCurrentDatabaseVersion As String = PTPADO.DatabaseVersion(_OLEDBConnection)
            _CurrentVersion = mCurrentDatabaseVersion
            ' With forceUpdate, the version checks are skipped and every step runs.
            If (Not forceUpdate) Then

                ' A database already at 2.75 skips both checks and goes straight to the 2.76
                ' steps.
                If (Not mCurrentDatabaseVersion.Equals(MINVERSION)) Then
                    ' Example: a database at 2.74 is older than 2.75, so Update275 runs first. On
                    ' success, control falls through to the 2.76 steps below.
                    If PTPADO.IsOlderVersion(mCurrentDatabaseVersion, MINVERSION) Then
                        _UpdatePrevious = New Update275
                        _UpdatePrevious.BackendDB = _BackendDB
                        _UpdatePrevious.SystemDB = _SystemDB
                        ' The earlier step chains further back on its own. Its failure message is
                        ' copied so the caller sees why it failed.
                        If Not _UpdatePrevious.Execute(False) Then
                            _FailedMessage = _UpdatePrevious.FailedMessage
                            RaiseEvent UpdateProgress("Version 2.75: Update failed!!!")
                            ' The Finally block still runs and picks its UpdateComplete text from
                            ' _FailedMessage.
                            Return False
                        End If
                    ElseIf PTPADO.IsNewerVersion(mCurrentDatabaseVersion, "2.76") Then
                        RaiseEvent UpdateProgress("Version 2.76: Update already applied.")
                        Return True
                    End If
                End If

            End If

            RaiseEvent UpdateProgress("Version 2.76: Preparing to update...")

            ' _FailedMessage is not cleared at the start of Execute. Once it is set on this
            ' instance, this step and every later one are skipped.
            If _FailedMessage Is Nothing AndAlso Not pUpdateTableStructures() Then
                _FailedMessage = "Unable to update table structures."
            End If

            ' Runs only after the table structures, because it inserts into tblReports, whose ID
            ' column was just altered.
            If _FailedMessage Is Nothing AndAlso Not pUpdateReports() Then
                _FailedMessage = "Unable to update reports."
            End If

            ' Runs last because it writes to the columns added by pUpdatePullDownListsTable.
            If _FailedMessage Is Nothing AndAlso Not pUpdatePullDownLists() Then
                _FailedMessage = "Unable to update pulldown lists."
            End If

            ' The version is recorded only when every step succeeded, so a failed run is attempted
            ' again next time.
            If _FailedMessage Is Nothing Then PTPADO.DatabaseVersion(_OLEDBConnection) = "2.76"

            RaiseEvent UpdateProgress("Version 2.76: Finishing update...")
            Try
                ' Close errors are ignored, so they cannot turn a successful update into a
                ' failure.
                _OLEDBConnection.Close()
            Catch

            End Try

        Catch E
            ' An exception from any step or from the version stamp lands here. The steps not yet
            ' run are skipped, and the exception text becomes FailedMessage.
            _FailedMessage = E.Message
        Finally
            ' A new connection is built on each call to Execute.
            _OLEDBConnection = Nothing
            ' The wording of UpdateComplete follows _FailedMessage, not the value this function
            ' returns.
            If _FailedMessage Is Nothing Then
                RaiseEvent UpdateComplete("Version 2.76: Update completed.")
            Else
                RaiseEvent UpdateComplete("Version 2.76 Update failed!!!")
            End If

        End Try

        Return (_FailedMessage Is Nothing)
    End Function

    ''' <summary>
    ''' Every event from the earlier step is passed on as progress. The caller therefore gets a
    ''' single UpdateComplete, from this step.
    ''' </summary>
    Private Sub _UpdatePrevious_UpdateEvents(ByVal StatusText As String) Handles _UpdatePrevious.UpdateComplete, _UpdatePrevious.UpdateStart, _UpdatePrevious.UpdateProgress
        RaiseEvent UpdateProgress(StatusText)
    End Sub

#End Region

End Class
