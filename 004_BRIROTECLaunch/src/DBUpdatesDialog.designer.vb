Partial Class DBUpdatesDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents pnlDialog As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDialog As System.Windows.Forms.Label
    Friend WithEvents cmbVersion As Janus.Windows.EditControls.UIComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem9 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem10 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem11 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem12 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem13 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem14 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem15 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem16 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem17 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem18 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.pnlDialog = New System.Windows.Forms.Panel()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblDialog = New System.Windows.Forms.Label()
        Me.cmbVersion = New Janus.Windows.EditControls.UIComboBox()
        Me.pnlDialog.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Location = New System.Drawing.Point(8, 4)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(56, 23)
        Me.lblCaption.TabIndex = 2
        Me.lblCaption.Text = "Version:"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDialog
        '
        Me.pnlDialog.Controls.Add(Me.btnOk)
        Me.pnlDialog.Controls.Add(Me.btnCancel)
        Me.pnlDialog.Controls.Add(Me.lblDialog)
        Me.pnlDialog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDialog.Location = New System.Drawing.Point(0, 28)
        Me.pnlDialog.Name = "pnlDialog"
        Me.pnlDialog.Size = New System.Drawing.Size(178, 44)
        Me.pnlDialog.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(10, 12)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(94, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'lblDialog
        '
        Me.lblDialog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDialog.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDialog.Location = New System.Drawing.Point(0, 0)
        Me.lblDialog.Name = "lblDialog"
        Me.lblDialog.Size = New System.Drawing.Size(178, 4)
        Me.lblDialog.TabIndex = 0
        '
        'cmbVersion
        '
        Me.cmbVersion.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.Text = "Pre-2.75"
        UIComboBoxItem1.Value = "27x"
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.Text = "2.75"
        UIComboBoxItem2.Value = "275"
        UIComboBoxItem3.FormatStyle.Alpha = 0
        UIComboBoxItem3.Text = "2.76"
        UIComboBoxItem3.Value = "276"
        UIComboBoxItem4.FormatStyle.Alpha = 0
        UIComboBoxItem4.Text = "2.77"
        UIComboBoxItem4.Value = "277"
        UIComboBoxItem5.FormatStyle.Alpha = 0
        UIComboBoxItem5.Text = "3.00"
        UIComboBoxItem5.Value = "300"
        UIComboBoxItem6.FormatStyle.Alpha = 0
        UIComboBoxItem6.Text = "3.10"
        UIComboBoxItem6.Value = "310"
        UIComboBoxItem7.FormatStyle.Alpha = 0
        UIComboBoxItem7.Text = "3.11"
        UIComboBoxItem7.Value = "311"
        UIComboBoxItem8.FormatStyle.Alpha = 0
        UIComboBoxItem8.Text = "3.12"
        UIComboBoxItem8.Value = "312"
        UIComboBoxItem9.FormatStyle.Alpha = 0
        UIComboBoxItem9.Text = "3.13"
        UIComboBoxItem9.Value = "313"
        UIComboBoxItem10.FormatStyle.Alpha = 0
        UIComboBoxItem10.Text = "3.14"
        UIComboBoxItem10.Value = "314"
        UIComboBoxItem11.FormatStyle.Alpha = 0
        UIComboBoxItem11.Text = "3.15"
        UIComboBoxItem11.Value = "315"
        UIComboBoxItem12.FormatStyle.Alpha = 0
        UIComboBoxItem12.Text = "3.20"
        UIComboBoxItem12.Value = "320"
        UIComboBoxItem13.FormatStyle.Alpha = 0
        UIComboBoxItem13.Text = "3.21"
        UIComboBoxItem13.Value = "321"
        UIComboBoxItem14.FormatStyle.Alpha = 0
        UIComboBoxItem14.Text = "3.22"
        UIComboBoxItem14.Value = "322"
        UIComboBoxItem15.FormatStyle.Alpha = 0
        UIComboBoxItem15.Text = "3.23"
        UIComboBoxItem15.Value = "323"
        UIComboBoxItem16.FormatStyle.Alpha = 0
        UIComboBoxItem16.Text = "3.24"
        UIComboBoxItem16.Value = "324"
        UIComboBoxItem17.FormatStyle.Alpha = 0
        UIComboBoxItem17.Text = "3.25"
        UIComboBoxItem17.Value = "325"
        UIComboBoxItem18.FormatStyle.Alpha = 0
        UIComboBoxItem18.Text = "3.50"
        UIComboBoxItem18.Value = "350"
        Me.cmbVersion.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2, UIComboBoxItem3, UIComboBoxItem4, UIComboBoxItem5, UIComboBoxItem6, UIComboBoxItem7, UIComboBoxItem8, UIComboBoxItem9, UIComboBoxItem10, UIComboBoxItem11, UIComboBoxItem12, UIComboBoxItem13, UIComboBoxItem14, UIComboBoxItem15, UIComboBoxItem16, UIComboBoxItem17, UIComboBoxItem18})
        Me.cmbVersion.Location = New System.Drawing.Point(68, 4)
        Me.cmbVersion.Name = "cmbVersion"
        Me.cmbVersion.Size = New System.Drawing.Size(64, 20)
        Me.cmbVersion.TabIndex = 5
        Me.cmbVersion.Text = "3.50"
        '
        'DBUpdatesDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(178, 72)
        Me.Controls.Add(Me.cmbVersion)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.pnlDialog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DBUpdatesDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Run Database Update"
        Me.TopMost = True
        Me.pnlDialog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
