Partial Class RegisterDatabaseDialog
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

    Friend WithEvents pnlDialog As System.Windows.Forms.Panel
    Friend WithEvents lblDialog As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ntxtSeats As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txtCompany As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLicenseKey As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents daRegistration As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents cmdSELECT_Registration As System.Data.OleDb.OleDbCommand
    Friend WithEvents cmdUPDATE_Registration As System.Data.OleDb.OleDbCommand
    Friend WithEvents txtOwner As Janus.Windows.GridEX.EditControls.EditBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlDialog = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblDialog = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ntxtSeats = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.txtCompany = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtOwner = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtLicenseKey = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.daRegistration = New System.Data.OleDb.OleDbDataAdapter()
        Me.cmdSELECT_Registration = New System.Data.OleDb.OleDbCommand()
        Me.cmdUPDATE_Registration = New System.Data.OleDb.OleDbCommand()
        Me.pnlDialog.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDialog
        '
        Me.pnlDialog.Controls.Add(Me.btnOk)
        Me.pnlDialog.Controls.Add(Me.btnCancel)
        Me.pnlDialog.Controls.Add(Me.lblDialog)
        Me.pnlDialog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDialog.Location = New System.Drawing.Point(0, 128)
        Me.pnlDialog.Name = "pnlDialog"
        Me.pnlDialog.Size = New System.Drawing.Size(354, 44)
        Me.pnlDialog.TabIndex = 5
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Enabled = False
        Me.btnOk.Location = New System.Drawing.Point(186, 12)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(270, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'lblDialog
        '
        Me.lblDialog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDialog.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDialog.Location = New System.Drawing.Point(0, 0)
        Me.lblDialog.Name = "lblDialog"
        Me.lblDialog.Size = New System.Drawing.Size(354, 4)
        Me.lblDialog.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Registered Owner:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Seats:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "License Key:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntxtSeats
        '
        Me.ntxtSeats.AllowParentheses = Janus.Windows.GridEX.TriState.[True]
        Me.ntxtSeats.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ntxtSeats.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ntxtSeats.DecimalDigits = 0
        Me.ntxtSeats.Location = New System.Drawing.Point(112, 68)
        Me.ntxtSeats.Name = "ntxtSeats"
        Me.ntxtSeats.Size = New System.Drawing.Size(28, 20)
        Me.ntxtSeats.TabIndex = 2
        Me.ntxtSeats.Text = "2"
        Me.ntxtSeats.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.ntxtSeats.ValueType = Janus.Windows.GridEX.NumericEditValueType.Integer
        '
        'txtCompany
        '
        Me.txtCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompany.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtCompany.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtCompany.Location = New System.Drawing.Point(112, 12)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(236, 20)
        Me.txtCompany.TabIndex = 0
        Me.txtCompany.Text = "Demo Company Name"
        Me.txtCompany.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'txtOwner
        '
        Me.txtOwner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOwner.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOwner.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOwner.Location = New System.Drawing.Point(112, 40)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(236, 20)
        Me.txtOwner.TabIndex = 1
        Me.txtOwner.Text = "Demo User"
        Me.txtOwner.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicenseKey.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtLicenseKey.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtLicenseKey.Location = New System.Drawing.Point(112, 96)
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(236, 20)
        Me.txtLicenseKey.TabIndex = 3
        Me.txtLicenseKey.Text = "A26B15-BF2E5A-C7ACC4-6B7A46-1D79C7-53"
        Me.txtLicenseKey.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        '
        'daRegistration
        '
        Me.daRegistration.SelectCommand = Me.cmdSELECT_Registration
        Me.daRegistration.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Registration", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Company", "Company"), New System.Data.Common.DataColumnMapping("Owner", "Owner"), New System.Data.Common.DataColumnMapping("Seats", "Seats"), New System.Data.Common.DataColumnMapping("LicenseKey", "LicenseKey"), New System.Data.Common.DataColumnMapping("SetupID", "SetupID")})})
        Me.daRegistration.UpdateCommand = Me.cmdUPDATE_Registration
        '
        'cmdSELECT_Registration
        '
        Me.cmdSELECT_Registration.CommandText = "SELECT CompanyName AS Company, Owner, Seats, [Registration Code] AS LicenseKey, " &
    "SetupID FROM tblMyCompanyInformation"
        '
        'cmdUPDATE_Registration
        '
        Me.cmdUPDATE_Registration.CommandText = "UPDATE tblMyCompanyInformation SET CompanyName = ?, Owner = ?, Seats = ?, [Regist" &
    "ration Code] = ? WHERE (SetupID = ?)"
        Me.cmdUPDATE_Registration.Parameters.Add(New System.Data.OleDb.OleDbParameter("CompanyName", System.Data.OleDb.OleDbType.VarWChar, 50, "Company"))
        Me.cmdUPDATE_Registration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Owner", System.Data.OleDb.OleDbType.VarWChar, 50, "Owner"))
        Me.cmdUPDATE_Registration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Seats", System.Data.OleDb.OleDbType.[Integer], 0, "Seats"))
        Me.cmdUPDATE_Registration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Registration_Code", System.Data.OleDb.OleDbType.VarWChar, 50, "LicenseKey"))
        Me.cmdUPDATE_Registration.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SetupID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SetupID", System.Data.DataRowVersion.Original, Nothing))
        '
        'RegisterDatabaseDialog
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(354, 172)
        Me.Controls.Add(Me.txtLicenseKey)
        Me.Controls.Add(Me.txtOwner)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.ntxtSeats)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlDialog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RegisterDatabaseDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Database Registration"
        Me.pnlDialog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
