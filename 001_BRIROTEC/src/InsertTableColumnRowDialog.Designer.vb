Partial Class InsertTableColumnRowDialog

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
    Friend WithEvents uxBefore As System.Windows.Forms.RadioButton
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxCancelButton As System.Windows.Forms.Button
    Friend WithEvents uxGroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents uxValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents uxAfter As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.uxLabel1 = New System.Windows.Forms.Label
        Me.uxValue = New System.Windows.Forms.NumericUpDown
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxGroupBox1 = New System.Windows.Forms.GroupBox
        Me.uxAfter = New System.Windows.Forms.RadioButton
        Me.uxBefore = New System.Windows.Forms.RadioButton
        CType(Me.uxValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'uxLabel1
        '
        Me.uxLabel1.Location = New System.Drawing.Point(8, 8)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(56, 20)
        Me.uxLabel1.TabIndex = 0
        Me.uxLabel1.Text = "Insert"
        Me.uxLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxValue
        '
        Me.uxValue.Location = New System.Drawing.Point(68, 8)
        Me.uxValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.uxValue.Name = "uxValue"
        Me.uxValue.Size = New System.Drawing.Size(48, 20)
        Me.uxValue.TabIndex = 0
        Me.uxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.uxValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(132, 7)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 2
        Me.uxAcceptButton.Text = "&Insert"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(132, 39)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 3
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxGroupBox1
        '
        Me.uxGroupBox1.Controls.Add(Me.uxAfter)
        Me.uxGroupBox1.Controls.Add(Me.uxBefore)
        Me.uxGroupBox1.Location = New System.Drawing.Point(8, 36)
        Me.uxGroupBox1.Name = "uxGroupBox1"
        Me.uxGroupBox1.Size = New System.Drawing.Size(108, 76)
        Me.uxGroupBox1.TabIndex = 1
        Me.uxGroupBox1.TabStop = False
        Me.uxGroupBox1.Text = "Insert Location"
        '
        'uxAfter
        '
        Me.uxAfter.Checked = True
        Me.uxAfter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAfter.Location = New System.Drawing.Point(12, 44)
        Me.uxAfter.Name = "uxAfter"
        Me.uxAfter.Size = New System.Drawing.Size(60, 24)
        Me.uxAfter.TabIndex = 1
        Me.uxAfter.TabStop = True
        Me.uxAfter.Text = "After"
        '
        'uxBefore
        '
        Me.uxBefore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxBefore.Location = New System.Drawing.Point(12, 20)
        Me.uxBefore.Name = "uxBefore"
        Me.uxBefore.Size = New System.Drawing.Size(60, 24)
        Me.uxBefore.TabIndex = 0
        Me.uxBefore.Text = "Before"
        '
        'InsertTableColumnRowDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(214, 120)
        Me.Controls.Add(Me.uxGroupBox1)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.Controls.Add(Me.uxValue)
        Me.Controls.Add(Me.uxLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "InsertTableColumnRowDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert "
        CType(Me.uxValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
