Partial Class HeadersFootersDialog

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose( _
        ByVal disposing As Boolean)

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxLabel2 As System.Windows.Forms.Label
    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents uxCancelButton As System.Windows.Forms.Button
    Friend WithEvents uxGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxLabel3 As System.Windows.Forms.Label
    Friend WithEvents uxLabel4 As System.Windows.Forms.Label
    Friend WithEvents uxFirstPageDifferent As System.Windows.Forms.CheckBox
    Friend WithEvents uxHeader As System.Windows.Forms.NumericUpDown
    Friend WithEvents uxFooter As System.Windows.Forms.NumericUpDown
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.uxLabel1 = New System.Windows.Forms.Label
        Me.uxHeader = New System.Windows.Forms.NumericUpDown
        Me.uxLabel2 = New System.Windows.Forms.Label
        Me.uxFooter = New System.Windows.Forms.NumericUpDown
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxGroupBox1 = New System.Windows.Forms.GroupBox
        Me.uxLabel4 = New System.Windows.Forms.Label
        Me.uxLabel3 = New System.Windows.Forms.Label
        Me.uxFirstPageDifferent = New System.Windows.Forms.CheckBox
        CType(Me.uxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'uxLabel1
        '
        Me.uxLabel1.Location = New System.Drawing.Point(12, 24)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(56, 20)
        Me.uxLabel1.TabIndex = 0
        Me.uxLabel1.Text = "Header:"
        Me.uxLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxHeader
        '
        Me.uxHeader.DecimalPlaces = 2
        Me.uxHeader.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.uxHeader.Location = New System.Drawing.Point(72, 20)
        Me.uxHeader.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.uxHeader.Minimum = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.uxHeader.Name = "uxHeader"
        Me.uxHeader.Size = New System.Drawing.Size(48, 20)
        Me.uxHeader.TabIndex = 0
        Me.uxHeader.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.uxHeader.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'uxLabel2
        '
        Me.uxLabel2.Location = New System.Drawing.Point(12, 48)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(56, 20)
        Me.uxLabel2.TabIndex = 1
        Me.uxLabel2.Text = "Footer:"
        Me.uxLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxFooter
        '
        Me.uxFooter.DecimalPlaces = 2
        Me.uxFooter.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.uxFooter.Location = New System.Drawing.Point(72, 48)
        Me.uxFooter.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.uxFooter.Minimum = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.uxFooter.Name = "uxFooter"
        Me.uxFooter.Size = New System.Drawing.Size(48, 20)
        Me.uxFooter.TabIndex = 1
        Me.uxFooter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.uxFooter.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(180, 12)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 2
        Me.uxAcceptButton.Text = "&Ok"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(180, 44)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 3
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxGroupBox1
        '
        Me.uxGroupBox1.Controls.Add(Me.uxLabel4)
        Me.uxGroupBox1.Controls.Add(Me.uxLabel3)
        Me.uxGroupBox1.Controls.Add(Me.uxLabel2)
        Me.uxGroupBox1.Controls.Add(Me.uxLabel1)
        Me.uxGroupBox1.Controls.Add(Me.uxFooter)
        Me.uxGroupBox1.Controls.Add(Me.uxHeader)
        Me.uxGroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.uxGroupBox1.Name = "uxGroupBox1"
        Me.uxGroupBox1.Size = New System.Drawing.Size(156, 76)
        Me.uxGroupBox1.TabIndex = 0
        Me.uxGroupBox1.TabStop = False
        Me.uxGroupBox1.Text = "Distance from page border"
        '
        'uxLabel4
        '
        Me.uxLabel4.Location = New System.Drawing.Point(128, 48)
        Me.uxLabel4.Name = "uxLabel4"
        Me.uxLabel4.Size = New System.Drawing.Size(20, 20)
        Me.uxLabel4.TabIndex = 1
        Me.uxLabel4.Text = "in"
        Me.uxLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxLabel3
        '
        Me.uxLabel3.Location = New System.Drawing.Point(128, 24)
        Me.uxLabel3.Name = "uxLabel3"
        Me.uxLabel3.Size = New System.Drawing.Size(20, 20)
        Me.uxLabel3.TabIndex = 0
        Me.uxLabel3.Text = "in"
        Me.uxLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxFirstPageDifferent
        '
        Me.uxFirstPageDifferent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxFirstPageDifferent.Location = New System.Drawing.Point(12, 96)
        Me.uxFirstPageDifferent.Name = "uxFirstPageDifferent"
        Me.uxFirstPageDifferent.Size = New System.Drawing.Size(152, 16)
        Me.uxFirstPageDifferent.TabIndex = 1
        Me.uxFirstPageDifferent.Text = "First page different"
        '
        'HeadersFootersDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(262, 120)
        Me.Controls.Add(Me.uxFirstPageDifferent)
        Me.Controls.Add(Me.uxGroupBox1)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "HeadersFootersDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Header & Footer Settings"
        CType(Me.uxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFooter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
