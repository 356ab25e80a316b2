Partial Class SaveTemplateDialog

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents uxCancelButton As System.Windows.Forms.Button
  Friend WithEvents uxTemplateName As System.Windows.Forms.TextBox
  Friend WithEvents uxLabel2 As System.Windows.Forms.Label
  Friend WithEvents uxLabel1 As System.Windows.Forms.Label
  Friend WithEvents uxTemplateType As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents ucDatabaseDataset As BRIROTEC.DatabaseDataset
  Friend WithEvents uxLabel3 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents uxTemplateDescription As System.Windows.Forms.TextBox
  Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
  Friend WithEvents uxTIDatabase As Janus.Windows.EditControls.UIComboBox

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim Item1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
		Dim Item2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
		Dim Item3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
		Dim Item4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
		Dim Item5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
		Dim Item6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
    Me.uxTemplateType = New Janus.Windows.EditControls.UIComboBox
    Me.uxLabel3 = New System.Windows.Forms.Label
    Me.uxTemplateName = New System.Windows.Forms.TextBox
    Me.uxLabel2 = New System.Windows.Forms.Label
    Me.uxLabel1 = New System.Windows.Forms.Label
    Me.uxTemplateDescription = New System.Windows.Forms.TextBox
    Me.uxCancelButton = New System.Windows.Forms.Button
    Me.uxAcceptButton = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.uxTIDatabase = New Janus.Windows.EditControls.UIComboBox
    Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
    CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'uxTemplateType
    '
    Me.uxTemplateType.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
    Item1.FormatStyle.Alpha = 0
    Item1.Text = "Contract"
    Item1.Value = CType(0, Short)
    Item2.FormatStyle.Alpha = 0
    Item2.Text = "Envelope"
    Item2.Value = CType(1, Short)
    Item3.FormatStyle.Alpha = 0
    Item3.Text = "Fax"
    Item3.Value = CType(2, Short)
    Item4.FormatStyle.Alpha = 0
    Item4.Text = "Correspondence"
    Item4.Value = CType(3, Short)
    Item5.FormatStyle.Alpha = 0
    Item5.Text = "Invoice"
    Item5.Value = CType(4, Short)
    Item6.FormatStyle.Alpha = 0
    Item6.Text = "Other"
    Item6.Value = CType(5, Short)
    Me.uxTemplateType.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {Item1, Item2, Item3, Item4, Item5, Item6})
    Me.uxTemplateType.Location = New System.Drawing.Point(8, 172)
    Me.uxTemplateType.Name = "uxTemplateType"
    Me.uxTemplateType.SelectedIndex = 0
    Me.uxTemplateType.Size = New System.Drawing.Size(180, 20)
    Me.uxTemplateType.TabIndex = 5
    Me.uxTemplateType.Text = "Contract"
    '
    'uxLabel3
    '
    Me.uxLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.uxLabel3.Location = New System.Drawing.Point(8, 152)
    Me.uxLabel3.Name = "uxLabel3"
    Me.uxLabel3.Size = New System.Drawing.Size(128, 20)
    Me.uxLabel3.TabIndex = 4
    Me.uxLabel3.Text = "Template Type"
    '
    'uxTemplateName
    '
    Me.uxTemplateName.Location = New System.Drawing.Point(8, 124)
    Me.uxTemplateName.Name = "uxTemplateName"
    Me.uxTemplateName.Size = New System.Drawing.Size(272, 20)
    Me.uxTemplateName.TabIndex = 3
    Me.uxTemplateName.Text = ""
    '
    'uxLabel2
    '
    Me.uxLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.uxLabel2.Location = New System.Drawing.Point(8, 104)
    Me.uxLabel2.Name = "uxLabel2"
    Me.uxLabel2.Size = New System.Drawing.Size(248, 20)
    Me.uxLabel2.TabIndex = 2
    Me.uxLabel2.Text = "Template Name (Don't include file exension)"
    '
    'uxLabel1
    '
    Me.uxLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.uxLabel1.Location = New System.Drawing.Point(8, 56)
    Me.uxLabel1.Name = "uxLabel1"
    Me.uxLabel1.Size = New System.Drawing.Size(128, 20)
    Me.uxLabel1.TabIndex = 0
    Me.uxLabel1.Text = "Template Description"
    '
    'uxTemplateDescription
    '
    Me.uxTemplateDescription.Location = New System.Drawing.Point(8, 76)
    Me.uxTemplateDescription.Name = "uxTemplateDescription"
    Me.uxTemplateDescription.Size = New System.Drawing.Size(272, 20)
    Me.uxTemplateDescription.TabIndex = 1
    Me.uxTemplateDescription.Text = ""
    '
    'uxCancelButton
    '
    Me.uxCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxCancelButton.Location = New System.Drawing.Point(200, 202)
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
    Me.uxAcceptButton.Location = New System.Drawing.Point(116, 202)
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
    'SaveTemplateDialog
    '
    Me.AcceptButton = Me.uxAcceptButton
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.uxCancelButton
    Me.ClientSize = New System.Drawing.Size(286, 236)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.uxTIDatabase)
    Me.Controls.Add(Me.uxCancelButton)
    Me.Controls.Add(Me.uxAcceptButton)
    Me.Controls.Add(Me.uxTemplateType)
    Me.Controls.Add(Me.uxLabel3)
    Me.Controls.Add(Me.uxTemplateName)
    Me.Controls.Add(Me.uxTemplateDescription)
    Me.Controls.Add(Me.uxLabel2)
    Me.Controls.Add(Me.uxLabel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "SaveTemplateDialog"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Save As Template"
    CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
