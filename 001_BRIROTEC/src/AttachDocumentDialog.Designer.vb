Partial Class AttachDocumentDialog
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents uxTIProject As Janus.Windows.GridEX.EditControls.MultiColumnCombo
	Friend WithEvents uxCancelButton As System.Windows.Forms.Button
	Friend WithEvents ucDatabaseDataset As BRIROTEC.DatabaseDataset
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents uxTIDatabase As Janus.Windows.EditControls.UIComboBox
	Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
	Friend WithEvents uxLabel2 As System.Windows.Forms.Label
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.uxTIDatabase = New Janus.Windows.EditControls.UIComboBox
        Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
        Me.uxTIProject = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.uxLabel2 = New System.Windows.Forms.Label
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(200, 106)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 7
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.Enabled = False
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(116, 106)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 6
        Me.uxAcceptButton.Text = "&Ok"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Selected Database"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxTIDatabase
        '
        Me.uxTIDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTIDatabase.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.uxTIDatabase.DisplayMember = "Caption"
        Me.uxTIDatabase.Location = New System.Drawing.Point(8, 28)
        Me.uxTIDatabase.Name = "uxTIDatabase"
        Me.uxTIDatabase.SelectInDataSource = True
        Me.uxTIDatabase.Size = New System.Drawing.Size(180, 20)
        Me.uxTIDatabase.Sorted = True
        Me.uxTIDatabase.TabIndex = 8
        Me.uxTIDatabase.ValueMember = "Path"
        '
        'ucDatabaseDataset
        '
        Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
        Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'uxTIProject
        '
        Me.uxTIProject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTIProject.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.uxTIProject.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.uxTIProject.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.uxTIProject.DataSource = Me.ucDatabaseDataset.ProjectList
        DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""SystemID"">" & _
            "<Caption>SystemID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringVa" & _
            "lue><EmptyStringValue /><DataMember>SystemID</DataMember><Key>SystemID</Key><Pos" & _
            "ition>0</Position><Visible>False</Visible></Column0><Column1 ID=""ProjectID""><C" & _
            "aption>Project</Caption><DataMember>ProjectID</DataMember><EditType>NoEdit</Edit" & _
            "Type><Key>ProjectID</Key><Position>1</Position></Column1></Columns><GroupConditi" & _
            "on ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrors" & _
            "FormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><Predef" & _
            "inedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatS" & _
            "tyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormat" & _
            "Style><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedS" & _
            "tyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupBy" & _
            "BoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatS" & _
            "tyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle" & _
            "><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></Header" & _
            "FormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</Prede" & _
            "finedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatSty" & _
            "le</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>Selec" & _
            "tedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatSty" & _
            "le><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInact" & _
            "iveFormatStyle><WatermarkImage /><ControlStyle /><VisualStyle>Standard</VisualSty" & _
            "le><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><Expanda" & _
            "bleGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><Hi" & _
            "deSelection>Highlight</HideSelection><DisplayMember>ProjectID</DisplayMember><Va" & _
            "lueMember>SystemID</ValueMember></GridEXLayoutData>"
        Me.uxTIProject.DesignTimeLayout = DesignTimeLayout
        Me.uxTIProject.DisplayMember = "ProjectID"
        Me.uxTIProject.Location = New System.Drawing.Point(8, 76)
        Me.uxTIProject.Name = "uxTIProject"
        Me.uxTIProject.SelectedIndex = -1
        Me.uxTIProject.SelectedItem = Nothing
        Me.uxTIProject.Size = New System.Drawing.Size(212, 20)
        Me.uxTIProject.TabIndex = 10
        Me.uxTIProject.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.uxTIProject.Value = Nothing
        Me.uxTIProject.ValueMember = "SystemID"
        '
        'uxLabel2
        '
        Me.uxLabel2.Location = New System.Drawing.Point(8, 56)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(100, 16)
        Me.uxLabel2.TabIndex = 11
        Me.uxLabel2.Text = "Selected Project"
        Me.uxLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AttachDocumentDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(286, 140)
        Me.Controls.Add(Me.uxLabel2)
        Me.Controls.Add(Me.uxTIProject)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uxTIDatabase)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AttachDocumentDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attach Document"
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
