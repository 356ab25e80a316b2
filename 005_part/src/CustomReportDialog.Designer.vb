Option Strict Off
Option Explicit On 

Partial Class CustomReportDialog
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlDialog As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents dsDataset As BackendDataset
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents mcbReports As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents lblDialog As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnInstall As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlDialog = New System.Windows.Forms.Panel
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblDialog = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnInstall = New System.Windows.Forms.Button
        Me.mcbReports = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.dsDataset = New BackendDataset
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.pnlDialog.SuspendLayout()
        CType(Me.dsDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlDialog
        '
        Me.pnlDialog.Controls.Add(Me.btnOk)
        Me.pnlDialog.Controls.Add(Me.btnCancel)
        Me.pnlDialog.Controls.Add(Me.lblDialog)
        Me.pnlDialog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDialog.Location = New System.Drawing.Point(0, 68)
        Me.pnlDialog.Name = "pnlDialog"
        Me.pnlDialog.Size = New System.Drawing.Size(400, 44)
        Me.pnlDialog.TabIndex = 3
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(232, 12)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(316, 12)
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
        Me.lblDialog.Size = New System.Drawing.Size(400, 4)
        Me.lblDialog.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Report:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInstall
        '
        Me.btnInstall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInstall.Enabled = False
        Me.btnInstall.Location = New System.Drawing.Point(316, 12)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.TabIndex = 2
        Me.btnInstall.Text = "&Install"
        '
        'mcbReports
        '
        Me.mcbReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mcbReports.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.mcbReports.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.mcbReports.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.mcbReports.DataSource = Me.dsDataset.CustomReports
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Report""><Ca" & _
            "ption>Report</Caption><DataMember>Report</DataMember><Key>Report</Key><Position>" & _
            "0</Position></Column0></Columns><GroupCondition ID="""" /><PreviewRow>True</Previ" & _
            "ewRow><PreviewRowLeftMargin>0</PreviewRowLeftMargin><PreviewRowMember>Path</Previ" & _
            "ewRowMember></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrors" & _
            "FormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><Predef" & _
            "inedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatS" & _
            "tyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormat" & _
            "Style><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedSt" & _
            "yle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBo" & _
            "xInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyl" & _
            "e><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><He" & _
            "aderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderForma" & _
            "tStyle><PreviewRowFormatStyle><Font>Microsoft Sans Serif, 6.75pt, style=Italic</F" & _
            "ont><FontItalic>True</FontItalic><PredefinedStyle>PreviewRowFormatStyle</Predefin" & _
            "edStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</" & _
            "PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFo" & _
            "rmatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><Pr" & _
            "edefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveForm" & _
            "atStyle><WatermarkImage /><ControlStyle /><VisualStyle>Standard</VisualStyle><All" & _
            "owEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ColumnHeaders>F" & _
            "alse</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible" & _
            ">False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>" & _
            "Report</DisplayMember><ValueMember>ReportID</ValueMember></GridEXLayoutData>"
        Me.mcbReports.DesignTimeLayout = GridEXLayout1
        Me.mcbReports.DisplayMember = "Report"
        Me.mcbReports.Location = New System.Drawing.Point(68, 12)
        Me.mcbReports.Name = "mcbReports"
        Me.mcbReports.Size = New System.Drawing.Size(240, 20)
        Me.mcbReports.TabIndex = 0
        Me.mcbReports.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.mcbReports.ValueMember = "ReportID"
        '
        'dsDataset
        '
        Me.dsDataset.DataSetName = "BackendDataset"
        Me.dsDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Password:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(68, 40)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(128, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Text = ""
        '
        'CustomReportDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 112)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.mcbReports)
        Me.Controls.Add(Me.btnInstall)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlDialog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CustomReportDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Reports"
        Me.pnlDialog.ResumeLayout(False)
        CType(Me.dsDataset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
