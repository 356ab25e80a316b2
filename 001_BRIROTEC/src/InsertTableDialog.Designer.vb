<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsertTableDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxColumns As System.Windows.Forms.NumericUpDown
    Friend WithEvents uxLabel2 As System.Windows.Forms.Label
    Friend WithEvents uxRows As System.Windows.Forms.NumericUpDown
    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents uxCancelButton As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.uxLabel1 = New System.Windows.Forms.Label()
        Me.uxColumns = New System.Windows.Forms.NumericUpDown()
        Me.uxLabel2 = New System.Windows.Forms.Label()
        Me.uxRows = New System.Windows.Forms.NumericUpDown()
        Me.uxAcceptButton = New System.Windows.Forms.Button()
        Me.uxCancelButton = New System.Windows.Forms.Button()
        CType(Me.uxColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxLabel1
        '
        Me.uxLabel1.Location = New System.Drawing.Point(8, 10)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(56, 20)
        Me.uxLabel1.TabIndex = 0
        Me.uxLabel1.Text = "Columns:"
        Me.uxLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxColumns
        '
        Me.uxColumns.Location = New System.Drawing.Point(68, 10)
        Me.uxColumns.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.uxColumns.Name = "uxColumns"
        Me.uxColumns.Size = New System.Drawing.Size(48, 20)
        Me.uxColumns.TabIndex = 0
        Me.uxColumns.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.uxColumns.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'uxLabel2
        '
        Me.uxLabel2.Location = New System.Drawing.Point(8, 38)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(56, 20)
        Me.uxLabel2.TabIndex = 1
        Me.uxLabel2.Text = "Rows:"
        Me.uxLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxRows
        '
        Me.uxRows.Location = New System.Drawing.Point(68, 38)
        Me.uxRows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.uxRows.Name = "uxRows"
        Me.uxRows.Size = New System.Drawing.Size(48, 20)
        Me.uxRows.TabIndex = 1
        Me.uxRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.uxRows.Value = New Decimal(New Integer() {2, 0, 0, 0})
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
        'InsertTableDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(214, 68)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAcceptButton)
        Me.Controls.Add(Me.uxRows)
        Me.Controls.Add(Me.uxLabel2)
        Me.Controls.Add(Me.uxColumns)
        Me.Controls.Add(Me.uxLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "InsertTableDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert Table"
        CType(Me.uxColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
