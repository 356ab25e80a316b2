Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
#Region " Form Menu Items "
    Friend WithEvents FileMenu As System.Windows.Forms.MenuItem
    Friend WithEvents FormMenu As System.Windows.Forms.MainMenu
    Friend WithEvents DatabasesMenu As System.Windows.Forms.MenuItem
    Friend WithEvents mcbDatabases As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents StatusBarForm As System.Windows.Forms.StatusBar
    Friend WithEvents dsDatabases As BRIROTECLaunch.DatabasesDataset
    Friend WithEvents mniExit As System.Windows.Forms.MenuItem
    Friend WithEvents DatabaseListMenu As System.Windows.Forms.MenuItem
    Friend WithEvents mniCreateNewDB As System.Windows.Forms.MenuItem
    Friend WithEvents SelectedDatabaseMenu As System.Windows.Forms.MenuItem
    Friend WithEvents mniOpenExistingDB As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mniInstallDemoDB As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mniRenameDB As System.Windows.Forms.MenuItem
    Friend WithEvents mniRemoveDB As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mniClearDB As System.Windows.Forms.MenuItem
    Friend WithEvents mniRegisterDB As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mniCustomReports As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mniDBVersion As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mniCompactRepair As System.Windows.Forms.MenuItem
    Friend WithEvents mniResetWKSLicense As System.Windows.Forms.MenuItem
    Friend WithEvents mniReApplyDBUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mniResetLinkPath As System.Windows.Forms.MenuItem
#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.FormMenu = New System.Windows.Forms.MainMenu
        Me.FileMenu = New System.Windows.Forms.MenuItem
        Me.mniExit = New System.Windows.Forms.MenuItem
        Me.DatabasesMenu = New System.Windows.Forms.MenuItem
        Me.mniCreateNewDB = New System.Windows.Forms.MenuItem
        Me.mniOpenExistingDB = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mniInstallDemoDB = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.SelectedDatabaseMenu = New System.Windows.Forms.MenuItem
        Me.mniCustomReports = New System.Windows.Forms.MenuItem
        Me.mniRegisterDB = New System.Windows.Forms.MenuItem
        Me.mniResetWKSLicense = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mniDBVersion = New System.Windows.Forms.MenuItem
        Me.mniReApplyDBUpdate = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mniCompactRepair = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.DatabaseListMenu = New System.Windows.Forms.MenuItem
        Me.mniRenameDB = New System.Windows.Forms.MenuItem
        Me.mniRemoveDB = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mniClearDB = New System.Windows.Forms.MenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.mcbDatabases = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.dsDatabases = New BRIROTECLaunch.DatabasesDataset
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.StatusBarForm = New System.Windows.Forms.StatusBar
        Me.mniResetLinkPath = New System.Windows.Forms.MenuItem
        Me.GroupBox1.SuspendLayout()
        CType(Me.dsDatabases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormMenu
        '
        Me.FormMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenu, Me.DatabasesMenu})
        '
        'FileMenu
        '
        Me.FileMenu.Index = 0
        Me.FileMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mniExit})
        Me.FileMenu.Text = "&File"
        '
        'mniExit
        '
        Me.mniExit.Index = 0
        Me.mniExit.Text = "E&xit"
        '
        'DatabasesMenu
        '
        Me.DatabasesMenu.Index = 1
        Me.DatabasesMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mniCreateNewDB, Me.mniOpenExistingDB, Me.mniResetLinkPath, Me.MenuItem1, Me.mniInstallDemoDB, Me.MenuItem2, Me.SelectedDatabaseMenu, Me.MenuItem4, Me.DatabaseListMenu})
        Me.DatabasesMenu.Text = "&Databases"
        '
        'mniCreateNewDB
        '
        Me.mniCreateNewDB.Index = 0
        Me.mniCreateNewDB.Text = "&Create a New Database..."
        '
        'mniOpenExistingDB
        '
        Me.mniOpenExistingDB.Index = 1
        Me.mniOpenExistingDB.Text = "&Open an Existing Database..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'mniInstallDemoDB
        '
        Me.mniInstallDemoDB.Index = 4
        Me.mniInstallDemoDB.Text = "&Install a Demo Database..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        '
        'SelectedDatabaseMenu
        '
        Me.SelectedDatabaseMenu.Index = 6
        Me.SelectedDatabaseMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mniCustomReports, Me.mniRegisterDB, Me.mniResetWKSLicense, Me.MenuItem5, Me.mniDBVersion, Me.mniReApplyDBUpdate, Me.MenuItem6, Me.mniCompactRepair})
        Me.SelectedDatabaseMenu.Text = "&Selected Database"
        '
        'mniCustomReports
        '
        Me.mniCustomReports.Index = 0
        Me.mniCustomReports.Text = "&Custom Reports..."
        '
        'mniRegisterDB
        '
        Me.mniRegisterDB.Index = 1
        Me.mniRegisterDB.Text = "&Register Database..."
        '
        'mniResetWKSLicense
        '
        Me.mniResetWKSLicense.Index = 2
        Me.mniResetWKSLicense.Text = "Reset Workstation License..."
        Me.mniResetWKSLicense.Visible = False
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mniDBVersion
        '
        Me.mniDBVersion.Index = 4
        Me.mniDBVersion.Text = "&Database Version"
        '
        'mniReApplyDBUpdate
        '
        Me.mniReApplyDBUpdate.Index = 5
        Me.mniReApplyDBUpdate.Text = "Re-Apply Database Update..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "-"
        '
        'mniCompactRepair
        '
        Me.mniCompactRepair.Index = 7
        Me.mniCompactRepair.Text = "Compact && Repair"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 7
        Me.MenuItem4.Text = "-"
        '
        'DatabaseListMenu
        '
        Me.DatabaseListMenu.Index = 8
        Me.DatabaseListMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mniRenameDB, Me.mniRemoveDB, Me.MenuItem3, Me.mniClearDB})
        Me.DatabaseListMenu.Text = "&Database List"
        '
        'mniRenameDB
        '
        Me.mniRenameDB.Index = 0
        Me.mniRenameDB.Text = "Re&name Selected Database..."
        '
        'mniRemoveDB
        '
        Me.mniRemoveDB.Index = 1
        Me.mniRemoveDB.Text = "Re&move Selected Database"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mniClearDB
        '
        Me.mniClearDB.Index = 3
        Me.mniClearDB.Text = "&Clear Database List"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.mcbDatabases)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 56)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select a Database to Open"
        '
        'mcbDatabases
        '
        Me.mcbDatabases.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.mcbDatabases.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.mcbDatabases.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.mcbDatabases.DataSource = Me.dsDatabases.Databases
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Caption""><Caption>Caption</Caption><DataMember>Caption</DataMember><Key>Caption</Key><Position>0</Position></Column0>" & _
            "<Column1 ID=""Path""><Caption>Path</Caption><DataMember>Path</DataMember><Key>Path</Key><Position>1</Position><Visible>False</Visible></Column1>" & _
            "<Column2 ID=""IsMissing""><Caption>IsMissing</Caption><ColumnType>CheckBox</ColumnType><DataMember>IsMissing</DataMember><EditType>CheckBox</EditType><Key>IsMissing</Key><Position>2</Position><Visible>False</Visible></Column2></Columns>" & _
            "<FormatConditions Collection=""true""><Condition0 ID=""FormatCondition1""><ColIndex>2</ColIndex><FormatStyle><ForeColor>Red</ForeColor><FontBold>True</FontBold><FontItalic>True</FontItalic></FormatStyle><PreviewRowFormatStyle><ForeColor>Red</ForeColor></PreviewRowFormatStyle><Value1>True</Value1><Key>FormatCondition1</Key></Condition0></FormatConditions>" & _
            "<GroupCondition ID="""" /><PreviewRow>True</PreviewRow><PreviewRowLeftMargin>0</PreviewRowLeftMargin><PreviewRowMember>Path</PreviewRowMember></RootTable>" & _
            "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle>" & _
            "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Font>Microsoft Sans Serif, 6.75pt, style=Italic</Font><FontItalic>True</FontItalic><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
            "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><ControlStyle /><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ColumnHeaders>False</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
            "<HideSelection>Highlight</HideSelection><DisplayMember>Caption</DisplayMember><ValueMember>Index</ValueMember></GridEXLayoutData>"
        Me.mcbDatabases.DesignTimeLayout = GridEXLayout1
        Me.mcbDatabases.DisplayMember = "Caption"
        Me.mcbDatabases.Location = New System.Drawing.Point(8, 24)
        Me.mcbDatabases.Name = "mcbDatabases"
        Me.mcbDatabases.SelectedIndex = -1
        Me.mcbDatabases.SelectedItem = Nothing
        Me.mcbDatabases.Size = New System.Drawing.Size(184, 20)
        Me.mcbDatabases.TabIndex = 0
        Me.mcbDatabases.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.mcbDatabases.Value = Nothing
        Me.mcbDatabases.ValueMember = "Index"
        '
        'dsDatabases
        '
        Me.dsDatabases.DataSetName = "DatabasesDataset"
        Me.dsDatabases.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(216, 40)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(216, 12)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "&Ok"
        '
        'StatusBarForm
        '
        Me.StatusBarForm.Location = New System.Drawing.Point(0, 71)
        Me.StatusBarForm.Name = "StatusBarForm"
        Me.StatusBarForm.Size = New System.Drawing.Size(296, 20)
        Me.StatusBarForm.SizingGrip = False
        Me.StatusBarForm.TabIndex = 10
        '
        'mniResetLinkPath
        '
        Me.mniResetLinkPath.Index = 2
        Me.mniResetLinkPath.Text = "&Reset Database Link"
        '
        'MainForm
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(296, 91)
        Me.Controls.Add(Me.StatusBarForm)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.FormMenu
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project Tracker Pro"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dsDatabases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
