Partial Class ChangeTemplateTypeDialog
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
Private components As System.ComponentModel.IContainer
Friend WithEvents ucDatabaseDataset As DatabaseDataset
	Friend WithEvents uxCancelButton As System.Windows.Forms.Button
	Friend WithEvents uxLabel3 As System.Windows.Forms.Label
	Friend WithEvents uxTemplateType As Janus.Windows.EditControls.UIComboBox
	Friend WithEvents uxAcceptButton As System.Windows.Forms.Button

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
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UIComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Me.uxTemplateType = New Janus.Windows.EditControls.UIComboBox
        Me.uxLabel3 = New System.Windows.Forms.Label
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTemplateType
        '
        Me.uxTemplateType.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.Text = "Contract"
        UIComboBoxItem1.Value = CType(0, Short)
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.Text = "Envelope"
        UIComboBoxItem2.Value = CType(1, Short)
        UIComboBoxItem3.FormatStyle.Alpha = 0
        UIComboBoxItem3.Text = "Fax"
        UIComboBoxItem3.Value = CType(2, Short)
        UIComboBoxItem4.FormatStyle.Alpha = 0
        UIComboBoxItem4.Text = "Correspondence"
        UIComboBoxItem4.Value = CType(3, Short)
        UIComboBoxItem5.FormatStyle.Alpha = 0
        UIComboBoxItem5.Text = "Invoice"
        UIComboBoxItem5.Value = CType(4, Short)
        UIComboBoxItem6.FormatStyle.Alpha = 0
        UIComboBoxItem6.Text = "Other"
        UIComboBoxItem6.Value = CType(5, Short)
        Me.uxTemplateType.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2, UIComboBoxItem3, UIComboBoxItem4, UIComboBoxItem5, UIComboBoxItem6})
        Me.uxTemplateType.Location = New System.Drawing.Point(8, 28)
        Me.uxTemplateType.Name = "uxTemplateType"
        Me.uxTemplateType.SelectedIndex = 0
        Me.uxTemplateType.Size = New System.Drawing.Size(180, 20)
        Me.uxTemplateType.TabIndex = 5
        Me.uxTemplateType.Text = "Contract"
        '
        'uxLabel3
        '
        Me.uxLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.uxLabel3.Location = New System.Drawing.Point(8, 8)
        Me.uxLabel3.Name = "uxLabel3"
        Me.uxLabel3.Size = New System.Drawing.Size(128, 20)
        Me.uxLabel3.TabIndex = 4
        Me.uxLabel3.Text = "Template Type"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(200, 62)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 7
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(116, 62)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 6
        Me.uxAcceptButton.Text = "&Ok"
        '
        'ucDatabaseDataset
        '
        Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
        Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'ChangeTemplateTypeDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(286, 96)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.Controls.Add(Me.uxTemplateType)
        Me.Controls.Add(Me.uxLabel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ChangeTemplateTypeDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Template Type"
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
