Partial Class BRIROTECAboutDialog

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

	Friend WithEvents uxGraphic As System.Windows.Forms.PictureBox
	Friend WithEvents uxVersion As System.Windows.Forms.Label
	Friend WithEvents uxLabel1 As System.Windows.Forms.Label
	Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BRIROTECAboutDialog))
		Me.uxGraphic = New System.Windows.Forms.PictureBox
		Me.uxVersion = New System.Windows.Forms.Label
		Me.uxLabel1 = New System.Windows.Forms.Label
		Me.uxAcceptButton = New System.Windows.Forms.Button
		Me.uxInfo = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'uxGraphic
		'
		Me.uxGraphic.Image = CType(resources.GetObject("uxGraphic.Image"), System.Drawing.Image)
		Me.uxGraphic.Location = New System.Drawing.Point(4, 4)
		Me.uxGraphic.Name = "uxGraphic"
		Me.uxGraphic.Size = New System.Drawing.Size(87, 378)
		Me.uxGraphic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.uxGraphic.TabIndex = 1
		Me.uxGraphic.TabStop = False
		'
		'uxVersion
		'
		Me.uxVersion.Location = New System.Drawing.Point(100, 356)
		Me.uxVersion.Name = "uxVersion"
		Me.uxVersion.Size = New System.Drawing.Size(240, 20)
		Me.uxVersion.TabIndex = 10
		Me.uxVersion.Text = "Version:"
		Me.uxVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'uxLabel1
		'
		Me.uxLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.uxLabel1.ForeColor = System.Drawing.Color.Blue
		Me.uxLabel1.Location = New System.Drawing.Point(100, 16)
		Me.uxLabel1.Name = "uxLabel1"
		Me.uxLabel1.Size = New System.Drawing.Size(332, 23)
		Me.uxLabel1.TabIndex = 9
		Me.uxLabel1.Text = "BRIROTEC Word"
		Me.uxLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'uxAcceptButton
		'
		Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.uxAcceptButton.Location = New System.Drawing.Point(352, 356)
		Me.uxAcceptButton.Name = "uxAcceptButton"
		Me.uxAcceptButton.TabIndex = 11
		Me.uxAcceptButton.Text = "&Ok"
		'
		'uxInfo
		'
		Me.uxInfo.Location = New System.Drawing.Point(100, 56)
		Me.uxInfo.Multiline = True
		Me.uxInfo.Name = "uxInfo"
		Me.uxInfo.ReadOnly = True
		Me.uxInfo.Size = New System.Drawing.Size(328, 248)
		Me.uxInfo.TabIndex = 12
		Me.uxInfo.Text = "Developers: Jane Doe, John Roe" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "For sup" & _
		"port or comments, please contact us at support@docsuite.example"
		'
		'BRIROTECAboutDialog
		'
		Me.AcceptButton = Me.uxAcceptButton
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.uxAcceptButton
		Me.ClientSize = New System.Drawing.Size(438, 388)
		Me.Controls.Add(Me.uxInfo)
		Me.Controls.Add(Me.uxAcceptButton)
		Me.Controls.Add(Me.uxVersion)
		Me.Controls.Add(Me.uxLabel1)
		Me.Controls.Add(Me.uxGraphic)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "BRIROTECAboutDialog"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "About BRIROTEC Word"
		Me.TopMost = True
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents uxInfo As System.Windows.Forms.TextBox

End Class
