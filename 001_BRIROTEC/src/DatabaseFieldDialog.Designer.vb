Partial Class DatabaseFieldDialog
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents uxCancelButton As System.Windows.Forms.Button
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxLabel2 As System.Windows.Forms.Label
    Friend WithEvents uxLabel3 As System.Windows.Forms.Label
    Friend WithEvents uxSQLStatementGroup As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents uxTestSQL As System.Windows.Forms.Button
    Friend WithEvents uxInsertParameter As System.Windows.Forms.Button
    Friend WithEvents uxFieldKey As System.Windows.Forms.TextBox
    Friend WithEvents uxParameter As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents uxLabel4 As System.Windows.Forms.Label
    Friend WithEvents uxResults As Janus.Windows.GridEX.GridEX
    Friend WithEvents uxCaption As System.Windows.Forms.TextBox
    Friend WithEvents uxCategory As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents uxSQLStatement As System.Windows.Forms.TextBox
    Friend WithEvents uxTestResultsGroup As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents ucDatabaseDataset As DatabaseDataset
    Friend WithEvents uxDelete As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxLabel1 = New System.Windows.Forms.Label
        Me.uxLabel2 = New System.Windows.Forms.Label
        Me.uxLabel3 = New System.Windows.Forms.Label
        Me.uxSQLStatementGroup = New Janus.Windows.EditControls.UIGroupBox
        Me.uxTestSQL = New System.Windows.Forms.Button
        Me.uxInsertParameter = New System.Windows.Forms.Button
        Me.uxParameter = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
        Me.uxLabel4 = New System.Windows.Forms.Label
        Me.uxSQLStatement = New System.Windows.Forms.TextBox
        Me.uxTestResultsGroup = New Janus.Windows.EditControls.UIGroupBox
        Me.uxResults = New Janus.Windows.GridEX.GridEX
        Me.uxFieldKey = New System.Windows.Forms.TextBox
        Me.uxCaption = New System.Windows.Forms.TextBox
        Me.uxCategory = New Janus.Windows.EditControls.UIComboBox
        Me.uxDelete = New System.Windows.Forms.Button
        CType(Me.uxSQLStatementGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSQLStatementGroup.SuspendLayout()
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTestResultsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTestResultsGroup.SuspendLayout()
        CType(Me.uxResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.Enabled = False
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(380, 480)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 8
        Me.uxAcceptButton.Text = "&Ok"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(464, 480)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 9
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxLabel1
        '
        Me.uxLabel1.Location = New System.Drawing.Point(8, 10)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(84, 20)
        Me.uxLabel1.TabIndex = 0
        Me.uxLabel1.Text = "Field Key:"
        Me.uxLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxLabel2
        '
        Me.uxLabel2.Location = New System.Drawing.Point(8, 36)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(84, 20)
        Me.uxLabel2.TabIndex = 2
        Me.uxLabel2.Text = "Field Caption:"
        Me.uxLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxLabel3
        '
        Me.uxLabel3.Location = New System.Drawing.Point(8, 60)
        Me.uxLabel3.Name = "uxLabel3"
        Me.uxLabel3.Size = New System.Drawing.Size(84, 20)
        Me.uxLabel3.TabIndex = 4
        Me.uxLabel3.Text = "Field Category:"
        Me.uxLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxSQLStatementGroup
        '
        Me.uxSQLStatementGroup.Controls.Add(Me.uxTestSQL)
        Me.uxSQLStatementGroup.Controls.Add(Me.uxInsertParameter)
        Me.uxSQLStatementGroup.Controls.Add(Me.uxParameter)
        Me.uxSQLStatementGroup.Controls.Add(Me.uxLabel4)
        Me.uxSQLStatementGroup.Controls.Add(Me.uxSQLStatement)
        Me.uxSQLStatementGroup.Location = New System.Drawing.Point(8, 88)
        Me.uxSQLStatementGroup.Name = "uxSQLStatementGroup"
        Me.uxSQLStatementGroup.Size = New System.Drawing.Size(532, 180)
        Me.uxSQLStatementGroup.TabIndex = 6
        Me.uxSQLStatementGroup.Text = "SQL Statement"
        '
        'uxTestSQL
        '
        Me.uxTestSQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTestSQL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxTestSQL.Location = New System.Drawing.Point(416, 152)
        Me.uxTestSQL.Name = "uxTestSQL"
        Me.uxTestSQL.Size = New System.Drawing.Size(104, 20)
        Me.uxTestSQL.TabIndex = 4
        Me.uxTestSQL.Text = "Test SQL Syntax"
        '
        'uxInsertParameter
        '
        Me.uxInsertParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxInsertParameter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxInsertParameter.Location = New System.Drawing.Point(296, 152)
        Me.uxInsertParameter.Name = "uxInsertParameter"
        Me.uxInsertParameter.Size = New System.Drawing.Size(32, 20)
        Me.uxInsertParameter.TabIndex = 3
        Me.uxInsertParameter.Text = "INS"
        '
        'uxParameter
        '
        Me.uxParameter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxParameter.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.uxParameter.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.uxParameter.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.uxParameter.DataMember = "DatabaseParameters"
        Me.uxParameter.DataSource = Me.ucDatabaseDataset
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""ParameterK" & _
            "ey""><Caption>ParameterKey</Caption><TypeNameEmptyStringValue>System.String</Type" & _
            "NameEmptyStringValue><EmptyStringValue /><DataMember>ParameterKey</DataMember><Ke" & _
            "y>ParameterKey</Key><Position>0</Position><Visible>False</Visible></Column0><Col" & _
            "umn1 ID=""ParameterCaption""><Caption>Parameter</Caption><DataMember>ParameterCap" & _
            "tion</DataMember><Key>ParameterCaption</Key><Position>1</Position></Column1><Col" & _
            "umn2 ID=""ParameterTable""><Caption>ParameterTable</Caption><DataMember>Paramete" & _
            "rTable</DataMember><Key>ParameterTable</Key><Position>2</Position><Visible>False" & _
            "</Visible></Column2><Column3 ID=""ParameterField""><Caption>ParameterField</Capti" & _
            "on><DataMember>ParameterField</DataMember><Key>ParameterField</Key><Position>3</P" & _
            "osition><Visible>False</Visible></Column3><Column4 ID=""ParameterSQLStatement""><" & _
            "Caption>ParameterSQLStatement</Caption><DataMember>ParameterSQLStatement</DataMem" & _
            "ber><Key>ParameterSQLStatement</Key><Position>4</Position><Visible>False</Visibl" & _
            "e></Column4></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatS" & _
            "tyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsF" & _
            "ormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></L" & _
            "inkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</P" & _
            "redefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>G" & _
            "roupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoForm" & _
            "atStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxI" & _
            "nfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Predefi" & _
            "nedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatSt" & _
            "yle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>" & _
            "PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><P" & _
            "redefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatSt" & _
            "yle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><" & _
            "SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefin" & _
            "edStyle></SelectedInactiveFormatStyle><WatermarkImage /><ControlStyle /><VisualSt" & _
            "yle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</Col" & _
            "umnAutoResize><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False<" & _
            "/GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>Paramet" & _
            "erCaption</DisplayMember><ValueMember>ParameterSQLStatement</ValueMember></GridEX" & _
            "LayoutData>"
        Me.uxParameter.DesignTimeLayout = GridEXLayout1
        Me.uxParameter.DisplayMember = "ParameterCaption"
        Me.uxParameter.Location = New System.Drawing.Point(104, 152)
        Me.uxParameter.Name = "uxParameter"
        Me.uxParameter.SelectedIndex = -1
        Me.uxParameter.SelectedItem = Nothing
        Me.uxParameter.Size = New System.Drawing.Size(188, 20)
        Me.uxParameter.TabIndex = 2
        Me.uxParameter.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.uxParameter.Value = Nothing
        Me.uxParameter.ValueMember = "ParameterSQLStatement"
        '
        'ucDatabaseDataset
        '
        Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
        Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'uxLabel4
        '
        Me.uxLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxLabel4.Location = New System.Drawing.Point(8, 152)
        Me.uxLabel4.Name = "uxLabel4"
        Me.uxLabel4.Size = New System.Drawing.Size(92, 20)
        Me.uxLabel4.TabIndex = 1
        Me.uxLabel4.Text = "Insert Parameter:"
        Me.uxLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxSQLStatement
        '
        Me.uxSQLStatement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uxSQLStatement.Location = New System.Drawing.Point(8, 20)
        Me.uxSQLStatement.Multiline = True
        Me.uxSQLStatement.Name = "uxSQLStatement"
        Me.uxSQLStatement.Size = New System.Drawing.Size(516, 124)
        Me.uxSQLStatement.TabIndex = 0
        Me.uxSQLStatement.Text = ""
        '
        'uxTestResultsGroup
        '
        Me.uxTestResultsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uxTestResultsGroup.Controls.Add(Me.uxResults)
        Me.uxTestResultsGroup.Location = New System.Drawing.Point(8, 276)
        Me.uxTestResultsGroup.Name = "uxTestResultsGroup"
        Me.uxTestResultsGroup.Size = New System.Drawing.Size(532, 196)
        Me.uxTestResultsGroup.TabIndex = 7
        Me.uxTestResultsGroup.Text = "Test Results"
        '
        'uxResults
        '
        Me.uxResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uxResults.GroupByBoxVisible = False
        Me.uxResults.Location = New System.Drawing.Point(8, 16)
        Me.uxResults.Name = "uxResults"
        Me.uxResults.RecordNavigator = True
        Me.uxResults.Size = New System.Drawing.Size(516, 172)
        Me.uxResults.TabIndex = 0
        '
        'uxFieldKey
        '
        Me.uxFieldKey.Location = New System.Drawing.Point(96, 12)
        Me.uxFieldKey.Name = "uxFieldKey"
        Me.uxFieldKey.Size = New System.Drawing.Size(208, 20)
        Me.uxFieldKey.TabIndex = 1
        Me.uxFieldKey.Text = ""
        '
        'uxCaption
        '
        Me.uxCaption.Location = New System.Drawing.Point(96, 36)
        Me.uxCaption.Name = "uxCaption"
        Me.uxCaption.Size = New System.Drawing.Size(208, 20)
        Me.uxCaption.TabIndex = 3
        Me.uxCaption.Text = ""
        '
        'uxCategory
        '
        Me.uxCategory.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.Text = "Custom Fields"
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.Text = "Company Information"
        UIComboBoxItem3.FormatStyle.Alpha = 0
        UIComboBoxItem3.Text = "Project General Information"
        UIComboBoxItem4.FormatStyle.Alpha = 0
        UIComboBoxItem4.Text = "Project Client Information"
        UIComboBoxItem5.FormatStyle.Alpha = 0
        UIComboBoxItem5.Text = "Project Site Information"
        UIComboBoxItem6.FormatStyle.Alpha = 0
        UIComboBoxItem6.Text = "Project Financial Information"
        UIComboBoxItem7.FormatStyle.Alpha = 0
        UIComboBoxItem7.Text = "Project Scheduling Information"
        UIComboBoxItem8.FormatStyle.Alpha = 0
        UIComboBoxItem8.Text = "Miscellaneous"
        Me.uxCategory.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2, UIComboBoxItem3, UIComboBoxItem4, UIComboBoxItem5, UIComboBoxItem6, UIComboBoxItem7, UIComboBoxItem8})
        Me.uxCategory.Location = New System.Drawing.Point(96, 60)
        Me.uxCategory.Name = "uxCategory"
        Me.uxCategory.SelectedIndex = 0
        Me.uxCategory.Size = New System.Drawing.Size(208, 20)
        Me.uxCategory.TabIndex = 5
        Me.uxCategory.Text = "Custom Fields"
        '
        'uxDelete
        '
        Me.uxDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxDelete.Enabled = False
        Me.uxDelete.Location = New System.Drawing.Point(12, 480)
        Me.uxDelete.Name = "uxDelete"
        Me.uxDelete.TabIndex = 10
        Me.uxDelete.Text = "Delete"
        '
        'DatabaseFieldDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(550, 512)
        Me.Controls.Add(Me.uxDelete)
        Me.Controls.Add(Me.uxCategory)
        Me.Controls.Add(Me.uxCaption)
        Me.Controls.Add(Me.uxFieldKey)
        Me.Controls.Add(Me.uxTestResultsGroup)
        Me.Controls.Add(Me.uxSQLStatementGroup)
        Me.Controls.Add(Me.uxLabel3)
        Me.Controls.Add(Me.uxLabel2)
        Me.Controls.Add(Me.uxLabel1)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DatabaseFieldDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Database Field"
        CType(Me.uxSQLStatementGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSQLStatementGroup.ResumeLayout(False)
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTestResultsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTestResultsGroup.ResumeLayout(False)
        CType(Me.uxResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
