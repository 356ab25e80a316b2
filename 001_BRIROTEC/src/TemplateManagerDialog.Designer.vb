<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TemplateManagerDialog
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
    Friend WithEvents uxDialogResult As System.Windows.Forms.Panel
    Friend WithEvents uxAcceptButton As System.Windows.Forms.Button
    Friend WithEvents ucFormPanelManager As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents ucImageList As System.Windows.Forms.ImageList
    Friend WithEvents ucDatabaseDataset As BRIROTEC.DatabaseDataset
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTemplateExplorerbar As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTIDatabaseContainer As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents uxTIDatabase As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uxTemplateTypes As System.Windows.Forms.TreeView
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTemplates As Janus.Windows.GridEX.GridEX

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TemplateManagerDialog))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.uxTIDatabaseContainer = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
        Me.uxTIDatabase = New Janus.Windows.EditControls.UIComboBox
        Me.ucDatabaseDataset = New DatabaseDataset
        Me.ucFormPanelManager = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uxTemplateExplorerbar = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uxTemplateTypes = New System.Windows.Forms.TreeView
        Me.ucImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uxTemplates = New Janus.Windows.GridEX.GridEX
        Me.uxDialogResult = New System.Windows.Forms.Panel
        Me.uxAcceptButton = New System.Windows.Forms.Button
        Me.uxTIDatabaseContainer.SuspendLayout()
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.uxTemplateExplorerbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTemplateExplorerbar.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        CType(Me.uxTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDialogResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'uxTIDatabaseContainer
        '
        Me.uxTIDatabaseContainer.Controls.Add(Me.uxTIDatabase)
        Me.uxTIDatabaseContainer.Location = New System.Drawing.Point(8, 31)
        Me.uxTIDatabaseContainer.Name = "uxTIDatabaseContainer"
        Me.uxTIDatabaseContainer.Size = New System.Drawing.Size(178, 30)
        Me.uxTIDatabaseContainer.TabIndex = 1
        Me.uxTIDatabaseContainer.Visible = False
        '
        'uxTIDatabase
        '
        Me.uxTIDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTIDatabase.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.uxTIDatabase.DataMember = "Databases"
        Me.uxTIDatabase.DataSource = Me.ucDatabaseDataset
        Me.uxTIDatabase.DisplayMember = "Caption"
        Me.uxTIDatabase.Location = New System.Drawing.Point(4, 4)
        Me.uxTIDatabase.Name = "uxTIDatabase"
        Me.uxTIDatabase.SelectInDataSource = True
        Me.uxTIDatabase.Size = New System.Drawing.Size(170, 20)
        Me.uxTIDatabase.Sorted = True
        Me.uxTIDatabase.TabIndex = 0
        Me.uxTIDatabase.ValueMember = "Path"
        '
        'ucDatabaseDataset
        '
        Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
        Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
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
        Me.ucFormPanelManager.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.VS2005
        Me.uiPanel0.Id = New System.Guid("1a112774-f5fe-4b5e-8f08-a31323be4db1")
        Me.ucFormPanelManager.Panels.Add(Me.uiPanel0)
        Me.uiPanel1.Id = New System.Guid("ce5c753a-f777-4eba-b42f-76d5321f3c2f")
        Me.ucFormPanelManager.Panels.Add(Me.uiPanel1)
        Me.uiPanel2.Id = New System.Guid("0a225337-91e8-4143-b96a-c544d17c00b4")
        Me.ucFormPanelManager.Panels.Add(Me.uiPanel2)
        Me.ucFormPanelManager.BeginPanelInfo()
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("1a112774-f5fe-4b5e-8f08-a31323be4db1"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(200, 442), True)
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("ce5c753a-f777-4eba-b42f-76d5321f3c2f"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(200, 442), True)
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("0a225337-91e8-4143-b96a-c544d17c00b4"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(408, 442), True)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("5a9e19d0-e614-44e9-88ee-962fa6e973a0"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("7c2fdc12-6c51-401a-afbb-0f96acc74b8d"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("1a112774-f5fe-4b5e-8f08-a31323be4db1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("ce5c753a-f777-4eba-b42f-76d5321f3c2f"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("0a225337-91e8-4143-b96a-c544d17c00b4"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.EndPanelInfo()
        '
        'uiPanel0
        '
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.MinimumSize = New System.Drawing.Size(200, -1)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(200, 442)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Template Tasks"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.uxTemplateExplorerbar)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(194, 418)
        Me.uiPanel0Container.TabIndex = 0
        '
        'uxTemplateExplorerbar
        '
        Me.uxTemplateExplorerbar.BackgroundFormatStyle.BackColor = System.Drawing.SystemColors.Control
        Me.uxTemplateExplorerbar.BackgroundFormatStyle.BackColorGradient = System.Drawing.SystemColors.ControlLight
        Me.uxTemplateExplorerbar.BackgroundFormatStyle.BackgroundGradientMode = Janus.Windows.ExplorerBar.BackgroundGradientMode.WindowsXP
        Me.uxTemplateExplorerbar.Controls.Add(Me.uxTIDatabaseContainer)
        Me.uxTemplateExplorerbar.Dock = System.Windows.Forms.DockStyle.Fill
        ExplorerBarGroup1.Container = True
        ExplorerBarGroup1.ContainerControl = Me.uxTIDatabaseContainer
        ExplorerBarGroup1.ContainerHeight = 31
        ExplorerBarGroup1.Key = "Database"
        ExplorerBarGroup1.SpecialGroup = True
        ExplorerBarGroup1.Text = "Selected Database"
        ExplorerBarGroup2.Expandable = False
        ExplorerBarItem1.Key = "Edit"
        ExplorerBarItem1.Text = "Edit Template"
        ExplorerBarItem2.Key = "Category"
        ExplorerBarItem2.Text = "Change Template Type"
        ExplorerBarItem3.Key = "Import"
        ExplorerBarItem3.Text = "Import Template"
        ExplorerBarItem4.Key = "Delete"
        ExplorerBarItem4.Text = "Delete Template"
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem2, ExplorerBarItem3, ExplorerBarItem4})
        ExplorerBarGroup2.Key = "TASKS"
        ExplorerBarGroup2.SpecialGroup = True
        ExplorerBarGroup2.Text = "Template Tasks"
        Me.uxTemplateExplorerbar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2})
        Me.uxTemplateExplorerbar.GroupsFormatStyle.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.uxTemplateExplorerbar.GroupsFormatStyle.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.uxTemplateExplorerbar.HoverItemFormatStyle.FontUnderline = Janus.Windows.ExplorerBar.TriState.[True]
        Me.uxTemplateExplorerbar.Location = New System.Drawing.Point(0, 0)
        Me.uxTemplateExplorerbar.Name = "uxTemplateExplorerbar"
        Me.uxTemplateExplorerbar.Size = New System.Drawing.Size(194, 418)
        Me.uxTemplateExplorerbar.TabIndex = 1
        Me.uxTemplateExplorerbar.Text = "ExplorerBar1"
        Me.uxTemplateExplorerbar.ThemedAreas = Janus.Windows.ExplorerBar.ThemedArea.[Default]
        '
        'uiPanel1
        '
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(203, 3)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(200, 442)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Template Types"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.uxTemplateTypes)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(194, 418)
        Me.uiPanel1Container.TabIndex = 0
        '
        'uxTemplateTypes
        '
        Me.uxTemplateTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTemplateTypes.FullRowSelect = True
        Me.uxTemplateTypes.HideSelection = False
        Me.uxTemplateTypes.HotTracking = True
        Me.uxTemplateTypes.ImageList = Me.ucImageList
        Me.uxTemplateTypes.Location = New System.Drawing.Point(0, 0)
        Me.uxTemplateTypes.Name = "uxTemplateTypes"
        Me.uxTemplateTypes.Size = New System.Drawing.Size(194, 418)
        Me.uxTemplateTypes.TabIndex = 2
        '
        'ucImageList
        '
        Me.ucImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ucImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.ucImageList.ImageStream = CType(resources.GetObject("ucImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ucImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'uiPanel2
        '
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(403, 3)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(408, 442)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Available Templates"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.uxTemplates)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(406, 418)
        Me.uiPanel2Container.TabIndex = 0
        '
        'uxTemplates
        '
        Me.uxTemplates.AllowColumnDrag = False
        Me.uxTemplates.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.uxTemplates.CardHeaders = False
        Me.uxTemplates.CenterSingleCard = False
        Me.uxTemplates.ColumnAutoResize = True
        Me.uxTemplates.ColumnSetHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.uxTemplates.DataMember = "TemplateList"
        Me.uxTemplates.DataSource = Me.ucDatabaseDataset
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><AllowRemoveColumns>False</AllowRemoveColumns><Colu" & _
            "mnHeaders>True</ColumnHeaders><Columns Collection=""true""><Column0 ID=""Descript" & _
            "ion""><EditButtonDisplayMode>CurrentRow</EditButtonDisplayMode><AllowDrag>False<" & _
            "/AllowDrag><Caption>Description</Caption><DataMember>Description</DataMember><Key" & _
            ">Description</Key><Position>0</Position><Selectable>False</Selectable><Width>247" & _
            "</Width></Column0><Column1 ID=""FileName""><Caption>Filename</Caption><DataMember" & _
            ">FileName</DataMember><Key>FileName</Key><Position>1</Position><Selectable>False<" & _
            "/Selectable><Width>157</Width></Column1><Column2 ID=""Type""><Caption>Type</Capt" & _
            "ion><DataMember>Type</DataMember><Key>Type</Key><Position>2</Position><Selectabl" & _
            "e>False</Selectable><Visible>False</Visible></Column2></Columns><ColumnSetHeader" & _
            "s>False</ColumnSetHeaders><ColumnSetRowCount>1</ColumnSetRowCount><GridLines>Row" & _
            "Outline</GridLines><GridLineStyle>SmallDots</GridLineStyle><GroupCondition ID="""" " & _
            "/><Key>tblTemplates</Key><SortKeys Collection=""true""><SortKey0 ID=""SortKey0"">" & _
            "<ColIndex>0</ColIndex></SortKey0></SortKeys><TableHeader>True</TableHeader><Hea" & _
            "derFormatStyle><BackColor>White</BackColor></HeaderFormatStyle></RootTable></Gri" & _
            "dEXLayoutData>"
        Me.uxTemplates.DesignTimeLayout = GridEXLayout1
        Me.uxTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTemplates.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.uxTemplates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.uxTemplates.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Firebrick
        Me.uxTemplates.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.uxTemplates.Location = New System.Drawing.Point(0, 0)
        Me.uxTemplates.Name = "uxTemplates"
        Me.uxTemplates.Size = New System.Drawing.Size(406, 418)
        Me.uxTemplates.TabIndex = 9
        Me.uxTemplates.TableHeaderFormatStyle.BackColor = System.Drawing.Color.White
        Me.uxTemplates.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.[Default]
        Me.uxTemplates.TreeLines = False
        Me.uxTemplates.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        '
        'uxDialogResult
        '
        Me.uxDialogResult.Controls.Add(Me.uxAcceptButton)
        Me.uxDialogResult.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uxDialogResult.Location = New System.Drawing.Point(0, 448)
        Me.uxDialogResult.Name = "uxDialogResult"
        Me.uxDialogResult.Size = New System.Drawing.Size(814, 40)
        Me.uxDialogResult.TabIndex = 4
        '
        'uxAcceptButton
        '
        Me.uxAcceptButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxAcceptButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxAcceptButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxAcceptButton.Location = New System.Drawing.Point(732, 8)
        Me.uxAcceptButton.Name = "uxAcceptButton"
        Me.uxAcceptButton.TabIndex = 11
        Me.uxAcceptButton.Text = "&Ok"
        '
        'TemplateManagerDialog
        '
        Me.AcceptButton = Me.uxAcceptButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.uxAcceptButton
        Me.ClientSize = New System.Drawing.Size(814, 488)
        Me.Controls.Add(Me.uiPanel2)
        Me.Controls.Add(Me.uiPanel1)
        Me.Controls.Add(Me.uiPanel0)
        Me.Controls.Add(Me.uxDialogResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TemplateManagerDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Template Manager"
        Me.uxTIDatabaseContainer.ResumeLayout(False)
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.uxTemplateExplorerbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTemplateExplorerbar.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        CType(Me.uxTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDialogResult.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
