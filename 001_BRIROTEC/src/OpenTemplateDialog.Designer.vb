Partial Friend Class OpenTemplateDialog
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents uxDialogResult As System.Windows.Forms.Panel
    Friend WithEvents uxDelete As System.Windows.Forms.Button
    Friend WithEvents uxCancelButton As System.Windows.Forms.Button
    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents ucFormPanelManager As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uxTemplateType As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uxTemplateTypeContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTemplate As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uxTemplateContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTemplateTypes As System.Windows.Forms.TreeView
    Friend WithEvents uxTemplates As Janus.Windows.GridEX.GridEX
    Friend WithEvents uxTIDatabase As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ucImageList As System.Windows.Forms.ImageList
    Friend WithEvents ucDatabaseDataset As BRIROTEC.DatabaseDataset
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(OpenTemplateDialog))
        Dim OpenTemplateDialog_Template_Design_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ucFormPanelManager = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uxTemplateType = New Janus.Windows.UI.Dock.UIPanel
        Me.uxTemplateTypeContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Label1 = New System.Windows.Forms.Label
        Me.uxTIDatabase = New Janus.Windows.EditControls.UIComboBox
        Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
        Me.uxTemplateTypes = New System.Windows.Forms.TreeView
        Me.ucImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.uxTemplate = New Janus.Windows.UI.Dock.UIPanel
        Me.uxTemplateContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uxTemplates = New Janus.Windows.GridEX.GridEX
        Me.uxDialogResult = New System.Windows.Forms.Panel
        Me.uxDelete = New System.Windows.Forms.Button
        Me.uxCancelButton = New System.Windows.Forms.Button
        Me.uxAcceptButton = New System.Windows.Forms.Button
        CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTemplateType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTemplateType.SuspendLayout()
        Me.uxTemplateTypeContainer.SuspendLayout()
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTemplate.SuspendLayout()
        Me.uxTemplateContainer.SuspendLayout()
        CType(Me.uxTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDialogResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'ucFormPanelManager
        '
        Me.ucFormPanelManager.AllowPanelDrag = False
        Me.ucFormPanelManager.AllowPanelDrop = False
        Me.ucFormPanelManager.ContainerControl = Me
        Me.ucFormPanelManager.DefaultPanelSettings.AutoHideButtonVisible = False
        Me.ucFormPanelManager.DefaultPanelSettings.CloseButtonVisible = False
        Me.ucFormPanelManager.DefaultPanelSettings.UseActiveCaptionStyle = False
        Me.ucFormPanelManager.UseThemes = False
        Me.ucFormPanelManager.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        Me.uxTemplateType.Id = New System.Guid("5a9e19d0-e614-44e9-88ee-962fa6e973a0")
        Me.ucFormPanelManager.Panels.Add(Me.uxTemplateType)
        Me.uxTemplate.Id = New System.Guid("7c2fdc12-6c51-401a-afbb-0f96acc74b8d")
        Me.ucFormPanelManager.Panels.Add(Me.uxTemplate)
        Me.ucFormPanelManager.BeginPanelInfo()
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("5a9e19d0-e614-44e9-88ee-962fa6e973a0"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(206, 346), True)
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("7c2fdc12-6c51-401a-afbb-0f96acc74b8d"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(378, 346), True)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("5a9e19d0-e614-44e9-88ee-962fa6e973a0"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("7c2fdc12-6c51-401a-afbb-0f96acc74b8d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.EndPanelInfo()
        '
        'uxTemplateType
        '
        Me.uxTemplateType.InnerContainer = Me.uxTemplateTypeContainer
        Me.uxTemplateType.Location = New System.Drawing.Point(3, 3)
        Me.uxTemplateType.Name = "uxTemplateType"
        Me.uxTemplateType.Size = New System.Drawing.Size(206, 346)
        Me.uxTemplateType.TabIndex = 4
        Me.uxTemplateType.Text = "Template Type"
        '
        'uxTemplateTypeContainer
        '
        Me.uxTemplateTypeContainer.Controls.Add(Me.Label1)
        Me.uxTemplateTypeContainer.Controls.Add(Me.uxTIDatabase)
        Me.uxTemplateTypeContainer.Controls.Add(Me.uxTemplateTypes)
        Me.uxTemplateTypeContainer.Location = New System.Drawing.Point(1, 23)
        Me.uxTemplateTypeContainer.Name = "uxTemplateTypeContainer"
        Me.uxTemplateTypeContainer.Size = New System.Drawing.Size(200, 322)
        Me.uxTemplateTypeContainer.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selected Database"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxTIDatabase
        '
        Me.uxTIDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTIDatabase.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.uxTIDatabase.DataMember = "Databases"
        Me.uxTIDatabase.DataSource = Me.ucDatabaseDataset
        Me.uxTIDatabase.DisplayMember = "Caption"
        Me.uxTIDatabase.Location = New System.Drawing.Point(8, 28)
        Me.uxTIDatabase.Name = "uxTIDatabase"
        Me.uxTIDatabase.SelectInDataSource = True
        Me.uxTIDatabase.Size = New System.Drawing.Size(184, 20)
        Me.uxTIDatabase.Sorted = True
        Me.uxTIDatabase.TabIndex = 2
        Me.uxTIDatabase.ValueMember = "Path"
        '
        'ucDatabaseDataset
        '
        Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
        Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'uxTemplateTypes
        '
        Me.uxTemplateTypes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uxTemplateTypes.ImageList = Me.ucImageList
        Me.uxTemplateTypes.Location = New System.Drawing.Point(0, 58)
        Me.uxTemplateTypes.Name = "uxTemplateTypes"
        Me.uxTemplateTypes.Size = New System.Drawing.Size(200, 264)
        Me.uxTemplateTypes.TabIndex = 1
        '
        'ucImageList
        '
        Me.ucImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ucImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.ucImageList.ImageStream = CType(resources.GetObject("ucImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ucImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'uxTemplate
        '
        Me.uxTemplate.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uxTemplate.InnerContainer = Me.uxTemplateContainer
        Me.uxTemplate.Location = New System.Drawing.Point(209, 3)
        Me.uxTemplate.Name = "uxTemplate"
        Me.uxTemplate.Size = New System.Drawing.Size(378, 346)
        Me.uxTemplate.TabIndex = 4
        '
        'uxTemplateContainer
        '
        Me.uxTemplateContainer.Controls.Add(Me.uxTemplates)
        Me.uxTemplateContainer.Location = New System.Drawing.Point(1, 1)
        Me.uxTemplateContainer.Name = "uxTemplateContainer"
        Me.uxTemplateContainer.Size = New System.Drawing.Size(376, 344)
        Me.uxTemplateContainer.TabIndex = 0
        '
        'uxTemplates
        '
        Me.uxTemplates.AllowColumnDrag = False
        Me.uxTemplates.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.uxTemplates.CardHeaders = False
        Me.uxTemplates.CenterSingleCard = False
        Me.uxTemplates.ColumnAutoResize = True
        Me.uxTemplates.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.uxTemplates.DataMember = "TemplateList"
        Me.uxTemplates.DataSource = Me.ucDatabaseDataset
        OpenTemplateDialog_Template_Design_Layout.LayoutString = "<GridEXLayoutData><RootTable><AllowRemoveColumns>False</AllowRemoveColumns><Column" & _
            "Headers>True</ColumnHeaders><Columns Collection=""true""><Column0 ID=""Descriptio" & _
            "n""><EditButtonDisplayMode>CurrentRow</EditButtonDisplayMode><AllowDrag>False</A" & _
            "llowDrag><Caption>Description</Caption><DataMember>Description</DataMember><Key>" & _
            "Description</Key><Position>0</Position><Selectable>False</Selectable><Width>235<" & _
            "/Width></Column0><Column1 ID=""FileName""><Caption>Filename</Caption><DataMember>" & _
            "FileName</DataMember><Key>FileName</Key><Position>1</Position><Selectable>False<" & _
            "/Selectable><Width>139</Width></Column1><Column2 ID=""Type""><Caption>Type</Capt" & _
            "ion><DataMember>Type</DataMember><Key>Type</Key><Position>2</Position><Selectabl" & _
            "e>False</Selectable><Visible>False</Visible></Column2></Columns><ColumnSetHeader" & _
            "s>False</ColumnSetHeaders><ColumnSetRowCount>1</ColumnSetRowCount><GridLines>Row" & _
            "Outline</GridLines><GridLineStyle>SmallDots</GridLineStyle><GroupCondition ID=""""" & _
            " /><Key>tblTemplates</Key><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""" & _
            "><ColIndex>0</ColIndex></SortKey0></SortKeys><TableHeader>True</TableHeader><Head" & _
            "erFormatStyle><BackColor>White</BackColor></HeaderFormatStyle></RootTable></Grid" & _
            "EXLayoutData>"
        Me.uxTemplates.DesignTimeLayout = OpenTemplateDialog_Template_Design_Layout
        Me.uxTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTemplates.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.uxTemplates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.uxTemplates.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Firebrick
        Me.uxTemplates.HideSelection = Janus.Windows.GridEX.HideSelection.Highlight
        Me.uxTemplates.Location = New System.Drawing.Point(0, 0)
        Me.uxTemplates.Name = "uxTemplates"
        Me.uxTemplates.Size = New System.Drawing.Size(376, 344)
        Me.uxTemplates.TabIndex = 8
        Me.uxTemplates.TableHeaderFormatStyle.BackColor = System.Drawing.Color.White
        Me.uxTemplates.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.Default
        Me.uxTemplates.TreeLines = False
        Me.uxTemplates.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'uxDialogResult
        '
        Me.uxDialogResult.Controls.Add(Me.uxDelete)
        Me.uxDialogResult.Controls.Add(Me.uxCancelButton)
        Me.uxDialogResult.Controls.Add(Me.uxAcceptButton)
        Me.uxDialogResult.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uxDialogResult.Location = New System.Drawing.Point(0, 352)
        Me.uxDialogResult.Name = "uxDialogResult"
        Me.uxDialogResult.Size = New System.Drawing.Size(590, 40)
        Me.uxDialogResult.TabIndex = 4
        '
        'uxDelete
        '
        Me.uxDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxDelete.Enabled = False
        Me.uxDelete.Location = New System.Drawing.Point(8, 8)
        Me.uxDelete.Name = "uxDelete"
        Me.uxDelete.Size = New System.Drawing.Size(92, 23)
        Me.uxDelete.TabIndex = 13
        Me.uxDelete.Text = "Open Other..."
        Me.uxDelete.Visible = False
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancelButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxCancelButton.Location = New System.Drawing.Point(508, 8)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.TabIndex = 12
        Me.uxCancelButton.Text = "&Cancel"
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.Enabled = False
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(424, 8)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 11
        Me.uxAcceptButton.Text = "&Ok"
        '
        'OpenTemplateDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxCancelButton
        Me.ClientSize = New System.Drawing.Size(590, 392)
        Me.Controls.Add(Me.uxTemplate)
        Me.Controls.Add(Me.uxTemplateType)
        Me.Controls.Add(Me.uxDialogResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "OpenTemplateDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open Template"
        CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTemplateType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTemplateType.ResumeLayout(False)
        Me.uxTemplateTypeContainer.ResumeLayout(False)
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTemplate.ResumeLayout(False)
        Me.uxTemplateContainer.ResumeLayout(False)
        CType(Me.uxTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDialogResult.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
