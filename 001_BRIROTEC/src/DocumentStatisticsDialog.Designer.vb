Partial Class DocumentStatisticsDialog
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

#Region " Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents uxLines As System.Windows.Forms.Label
    Friend WithEvents uxParagraphs As System.Windows.Forms.Label
    Friend WithEvents uxCharsWithout As System.Windows.Forms.Label
    Friend WithEvents uxCharsWith As System.Windows.Forms.Label
    Friend WithEvents uxWords As System.Windows.Forms.Label
    Friend WithEvents uxPages As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.uxLines = New System.Windows.Forms.Label
        Me.uxParagraphs = New System.Windows.Forms.Label
        Me.uxCharsWithout = New System.Windows.Forms.Label
        Me.uxCharsWith = New System.Windows.Forms.Label
        Me.uxWords = New System.Windows.Forms.Label
        Me.uxPages = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'uxLines
        '
        Me.uxLines.Location = New System.Drawing.Point(176, 152)
        Me.uxLines.Name = "uxLines"
        Me.uxLines.Size = New System.Drawing.Size(32, 16)
        Me.uxLines.TabIndex = 38
        '
        'uxParagraphs
        '
        Me.uxParagraphs.Location = New System.Drawing.Point(176, 128)
        Me.uxParagraphs.Name = "uxParagraphs"
        Me.uxParagraphs.Size = New System.Drawing.Size(32, 16)
        Me.uxParagraphs.TabIndex = 37
        '
        'uxCharsWithout
        '
        Me.uxCharsWithout.Location = New System.Drawing.Point(176, 80)
        Me.uxCharsWithout.Name = "uxCharsWithout"
        Me.uxCharsWithout.Size = New System.Drawing.Size(32, 16)
        Me.uxCharsWithout.TabIndex = 36
        '
        'uxCharsWith
        '
        Me.uxCharsWith.Location = New System.Drawing.Point(176, 104)
        Me.uxCharsWith.Name = "uxCharsWith"
        Me.uxCharsWith.Size = New System.Drawing.Size(32, 16)
        Me.uxCharsWith.TabIndex = 35
        '
        'uxWords
        '
        Me.uxWords.Location = New System.Drawing.Point(176, 56)
        Me.uxWords.Name = "uxWords"
        Me.uxWords.Size = New System.Drawing.Size(32, 16)
        Me.uxWords.TabIndex = 34
        '
        'uxPages
        '
        Me.uxPages.Location = New System.Drawing.Point(176, 32)
        Me.uxPages.Name = "uxPages"
        Me.uxPages.Size = New System.Drawing.Size(32, 16)
        Me.uxPages.TabIndex = 33
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(16, 152)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(100, 16)
        Me.label7.TabIndex = 32
        Me.label7.Text = "Lines:"
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(16, 128)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(100, 16)
        Me.label6.TabIndex = 31
        Me.label6.Text = "Paragraphs:"
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(16, 104)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(136, 16)
        Me.label5.TabIndex = 30
        Me.label5.Text = "Characters (with spaces):"
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(16, 80)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(152, 16)
        Me.label4.TabIndex = 29
        Me.label4.Text = "Characters (without spaces):"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(16, 56)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(48, 16)
        Me.label3.TabIndex = 28
        Me.label3.Text = "Words:"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(16, 32)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(48, 16)
        Me.label2.TabIndex = 27
        Me.label2.Text = "Pages:"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 8)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(48, 16)
        Me.label1.TabIndex = 26
        Me.label1.Text = "Statistics:"
        '
        'WordStatisticsDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(218, 176)
        Me.Controls.Add(Me.uxLines)
        Me.Controls.Add(Me.uxParagraphs)
        Me.Controls.Add(Me.uxCharsWithout)
        Me.Controls.Add(Me.uxCharsWith)
        Me.Controls.Add(Me.uxWords)
        Me.Controls.Add(Me.uxPages)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WordStatisticsDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document Statistics"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
