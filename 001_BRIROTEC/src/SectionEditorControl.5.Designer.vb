Partial Class SectionEditorControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        resources = New System.Resources.ResourceManager(GetType(SectionEditorControl))
        Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
        Me.uxSectionPanel = New Janus.Windows.UI.Dock.UIPanel
        Me.uxSectionPanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uxTextControl = New BRIROTECTextControl
        Me.uxRulerbar = New TXTextControl.RulerBar
        Me.uxFieldsPanel = New Janus.Windows.UI.Dock.UIPanel
        Me.uxFieldsPanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uxTIFields = New Janus.Windows.GridEX.GridEX
        Me.uxTIFieldDialogResult = New System.Windows.Forms.Panel
        Me.uxTINewField = New System.Windows.Forms.Button
        Me.uxTIShowFieldNames = New System.Windows.Forms.CheckBox
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ucFormCommandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.umMainMenu = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.umEditMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Edit Menu")
        Me.umInsertMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Insert Menu")
        Me.umFormatMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Format Menu")
        Me.umToolsMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Tools Menu")
        Me.umTableMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Table Menu")
        Me.umDatabaseMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Database Menu")
        Me.umMainToolbar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.umEditCut2 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy2 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste2 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.Separator29 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditUndo2 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo2 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.Separator30 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditFind2 = New Janus.Windows.UI.CommandBars.UICommand("EditFind")
        Me.Separator31 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umToolsSpellCheck2 = New Janus.Windows.UI.CommandBars.UICommand("ToolsSpellCheck")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umPageSizeLabel1 = New Janus.Windows.UI.CommandBars.UICommand("PageSizeLabel")
        Me.umPageSize1 = New Janus.Windows.UI.CommandBars.UICommand("PageSize")
        Me.uxPageWidth = New Janus.Windows.EditControls.UIComboBox
        Me.umEditMenu = New Janus.Windows.UI.CommandBars.UICommand("Edit Menu")
        Me.umEditUndo1 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo1 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditCut1 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy1 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste1 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.umEditDelete1 = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditSelectAll1 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
        Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditFind1 = New Janus.Windows.UI.CommandBars.UICommand("EditFind")
        Me.umEditFindReplace1 = New Janus.Windows.UI.CommandBars.UICommand("EditFindReplace")
        Me.umInsertMenu = New Janus.Windows.UI.CommandBars.UICommand("Insert Menu")
        Me.umInsertFile1 = New Janus.Windows.UI.CommandBars.UICommand("InsertFile")
        Me.umInsertImage1 = New Janus.Windows.UI.CommandBars.UICommand("InsertImage")
        Me.umInsertField1 = New Janus.Windows.UI.CommandBars.UICommand("InsertField")
        Me.umInsertTextFrame1 = New Janus.Windows.UI.CommandBars.UICommand("InsertTextFrame")
        Me.Separator11 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertPageBreak1 = New Janus.Windows.UI.CommandBars.UICommand("InsertPageBreak")
        Me.Separator12 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextMenu1 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
        Me.umFormatMenu = New Janus.Windows.UI.CommandBars.UICommand("Format Menu")
        Me.umFormatCharacter1 = New Janus.Windows.UI.CommandBars.UICommand("FormatCharacter")
        Me.umFormatParagraph1 = New Janus.Windows.UI.CommandBars.UICommand("FormatParagraph")
        Me.Separator14 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatStyles1 = New Janus.Windows.UI.CommandBars.UICommand("FormatStyles")
        Me.umFormatImage1 = New Janus.Windows.UI.CommandBars.UICommand("FormatImage")
        Me.Separator15 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatListStyleMenu1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleMenu")
        Me.Separator16 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatTextColor1 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextColor")
        Me.umFormatTextHighlightColor1 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextHighlightColor")
        Me.umToolsMenu = New Janus.Windows.UI.CommandBars.UICommand("Tools Menu")
        Me.umToolsSpellCheck1 = New Janus.Windows.UI.CommandBars.UICommand("ToolsSpellCheck")
        Me.umToolsThesuarusCheck1 = New Janus.Windows.UI.CommandBars.UICommand("ToolsThesuarusCheck")
        Me.umTableMenu = New Janus.Windows.UI.CommandBars.UICommand("Table Menu")
        Me.umTableInsertMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TableInsertMenu")
        Me.umTableDeleteMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteMenu")
        Me.umTableSelectMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TableSelectMenu")
        Me.Separator18 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umTableGridLines1 = New Janus.Windows.UI.CommandBars.UICommand("TableGridLines")
        Me.Separator19 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umTableProperties1 = New Janus.Windows.UI.CommandBars.UICommand("TableProperties")
        Me.umDatabaseMenu = New Janus.Windows.UI.CommandBars.UICommand("Database Menu")
        Me.umEditUndo = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.umEditCut = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.umEditDelete = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
        Me.umEditSelectAll = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
        Me.umEditFind = New Janus.Windows.UI.CommandBars.UICommand("EditFind")
        Me.umEditFindReplace = New Janus.Windows.UI.CommandBars.UICommand("EditFindReplace")
        Me.umInsertFile = New Janus.Windows.UI.CommandBars.UICommand("InsertFile")
        Me.umInsertImage = New Janus.Windows.UI.CommandBars.UICommand("InsertImage")
        Me.umInsertTextFrame = New Janus.Windows.UI.CommandBars.UICommand("InsertTextFrame")
        Me.umInsertField = New Janus.Windows.UI.CommandBars.UICommand("InsertField")
        Me.umInsertPageBreak = New Janus.Windows.UI.CommandBars.UICommand("InsertPageBreak")
        Me.umInsertAutoTextMenu = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
        Me.umInsertAutoTextAuto31 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto3")
        Me.umInsertAutoTextAuto11 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto1")
        Me.umInsertAutoTextAuto21 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto2")
        Me.Separator21 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextAuto41 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto4")
        Me.Separator22 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextAuto51 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto5")
        Me.umInsertAutoTextAuto61 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto6")
        Me.umInsertAutoTextAuto1 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto1")
        Me.umInsertAutoTextAuto2 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto2")
        Me.umInsertAutoTextAuto3 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto3")
        Me.umInsertAutoTextAuto4 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto4")
        Me.umInsertAutoTextAuto5 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto5")
        Me.umInsertAutoTextAuto6 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto6")
        Me.umInsertAutoTextAuto7 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto7")
        Me.umInsertAutoTextAuto8 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto8")
        Me.umInsertAutoTextAuto9 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto9")
        Me.umFormatCharacter = New Janus.Windows.UI.CommandBars.UICommand("FormatCharacter")
        Me.umFormatParagraph = New Janus.Windows.UI.CommandBars.UICommand("FormatParagraph")
        Me.umFormatStyles = New Janus.Windows.UI.CommandBars.UICommand("FormatStyles")
        Me.umFormatImage = New Janus.Windows.UI.CommandBars.UICommand("FormatImage")
        Me.umFormatTextBox = New Janus.Windows.UI.CommandBars.UICommand("FormatTextBox")
        Me.umFormatTextColor = New Janus.Windows.UI.CommandBars.UICommand("FormatTextColor")
        Me.umFormatTextHighlightColor = New Janus.Windows.UI.CommandBars.UICommand("FormatTextHighlightColor")
        Me.umFormatListStyleMenu = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleMenu")
        Me.umFormatListStyleAttributes1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleAttributes")
        Me.Separator23 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatListStyleIncreaseLevel1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleIncreaseLevel")
        Me.umFormatListStyleDecreaseLevel1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleDecreaseLevel")
        Me.Separator24 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatListStyleFormat11 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat1")
        Me.umFormatListStyleFormat21 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat2")
        Me.umFormatListStyleFormat31 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat3")
        Me.umFormatListStyleFormat41 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat4")
        Me.umFormatListStyleFormat51 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat5")
        Me.umFormatListStyleFormat61 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat6")
        Me.umFormatListStyleAttributes = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleAttributes")
        Me.umFormatListStyleIncreaseLevel = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleIncreaseLevel")
        Me.umFormatListStyleDecreaseLevel = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleDecreaseLevel")
        Me.umFormatListStyleFormat1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat1")
        Me.umFormatListStyleFormat2 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat2")
        Me.umFormatListStyleFormat3 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat3")
        Me.umFormatListStyleFormat4 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat4")
        Me.umFormatListStyleFormat5 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat5")
        Me.umFormatListStyleFormat6 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleFormat6")
        Me.umToolsSpellCheck = New Janus.Windows.UI.CommandBars.UICommand("ToolsSpellCheck")
        Me.umToolsDocumentStatistics = New Janus.Windows.UI.CommandBars.UICommand("ToolsDocumentStatistics")
        Me.umTableInsertMenu = New Janus.Windows.UI.CommandBars.UICommand("TableInsertMenu")
        Me.umTableInsertTable1 = New Janus.Windows.UI.CommandBars.UICommand("TableInsertTable")
        Me.umTableInsertRows1 = New Janus.Windows.UI.CommandBars.UICommand("TableInsertRows")
        Me.umTableInsertColumns1 = New Janus.Windows.UI.CommandBars.UICommand("TableInsertColumns")
        Me.umTableDeleteMenu = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteMenu")
        Me.umTableDeleteTable1 = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteTable")
        Me.umTableDeleteRows1 = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteRows")
        Me.umTableDeleteColumns1 = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteColumns")
        Me.umTableSelectMenu = New Janus.Windows.UI.CommandBars.UICommand("TableSelectMenu")
        Me.umTableSelectTable1 = New Janus.Windows.UI.CommandBars.UICommand("TableSelectTable")
        Me.umTableSelectRow1 = New Janus.Windows.UI.CommandBars.UICommand("TableSelectRow")
        Me.umTableSelectCell1 = New Janus.Windows.UI.CommandBars.UICommand("TableSelectCell")
        Me.umTableInsertTable = New Janus.Windows.UI.CommandBars.UICommand("TableInsertTable")
        Me.umTableInsertRows = New Janus.Windows.UI.CommandBars.UICommand("TableInsertRows")
        Me.umTableInsertColumns = New Janus.Windows.UI.CommandBars.UICommand("TableInsertColumns")
        Me.umTableDeleteTable = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteTable")
        Me.umTableDeleteRows = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteRows")
        Me.umTableDeleteColumns = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteColumns")
        Me.umTableSelectTable = New Janus.Windows.UI.CommandBars.UICommand("TableSelectTable")
        Me.umTableSelectRow = New Janus.Windows.UI.CommandBars.UICommand("TableSelectRow")
        Me.umTableSelectCell = New Janus.Windows.UI.CommandBars.UICommand("TableSelectCell")
        Me.umTableGridLines = New Janus.Windows.UI.CommandBars.UICommand("TableGridLines")
        Me.umTableProperties = New Janus.Windows.UI.CommandBars.UICommand("TableProperties")
        Me.umToolsThesuarusCheck = New Janus.Windows.UI.CommandBars.UICommand("ToolsThesuarusCheck")
        Me.umTextFormatContextMenu = New Janus.Windows.UI.CommandBars.UICommand("TextFormatContextMenu")
        Me.umFormatCharacter2 = New Janus.Windows.UI.CommandBars.UICommand("FormatCharacter")
        Me.umFormatParagraph2 = New Janus.Windows.UI.CommandBars.UICommand("FormatParagraph")
        Me.Separator25 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatListStyleMenu2 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleMenu")
        Me.Separator26 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatTextColor2 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextColor")
        Me.umFormatTextHighlightColor2 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextHighlightColor")
        Me.umPageSize = New Janus.Windows.UI.CommandBars.UICommand("PageSize")
        Me.PageSizeLabel = New Janus.Windows.UI.CommandBars.UICommand("PageSizeLabel")
        Me.umcText = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.umTextFormatContextMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TextFormatContextMenu")
        Me.Separator36 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditUndo3 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo3 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.Separator37 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditCut3 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy3 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste3 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.umEditDelete2 = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
        Me.Separator38 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditSelectAll2 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
        Me.umcImage = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.umEditUndo4 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo4 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.Separator39 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditCut4 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy4 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste4 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.umEditDelete3 = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
        Me.Separator40 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditSelectAll3 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
        Me.Separator41 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umFormatImage2 = New Janus.Windows.UI.CommandBars.UICommand("FormatImage")
        Me.umcTextFrame = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.umEditUndo5 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo5 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.Separator42 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditCut5 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy5 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste5 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.umEditDelete4 = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
        Me.Separator43 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditSelectAll4 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
        Me.umcTable = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.umEditUndo6 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
        Me.umEditRedo6 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
        Me.Separator44 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditCut6 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
        Me.umEditCopy6 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
        Me.umEditPaste6 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
        Me.Separator45 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umEditSelectAll5 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
        Me.Separator46 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umTableSelectMenu2 = New Janus.Windows.UI.CommandBars.UICommand("TableSelectMenu")
        Me.umTableDeleteMenu2 = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteMenu")
        Me.Separator47 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umTableProperties2 = New Janus.Windows.UI.CommandBars.UICommand("TableProperties")
        Me.ucSmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar27 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar27 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar27 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar26 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar26 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar26 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar25 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar25 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar25 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar24 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar24 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar24 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar23 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar23 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar23 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar22 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar22 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar22 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar21 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar21 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar21 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar20 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar20 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar20 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar19 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar19 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar19 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar18 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar18 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar18 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar17 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar17 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar17 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar16 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar16 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar16 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar15 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar15 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar15 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar14 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar14 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar14 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar13 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar13 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar13 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar12 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar12 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar12 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar11 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar11 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar11 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar10 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar10 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar10 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar9 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar9 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar9 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar8 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar8 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar8 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar7 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar7 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar7 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar6 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar6 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar6 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar5 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar5 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar5 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar4 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar4 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar4 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar3 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar3 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar3 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar2 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.LeftRebar2 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar2 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.umInsertAutoTextMenu2 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
        Me.Separator32 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextAuto32 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto3")
        Me.umInsertAutoTextAuto71 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto7")
        Me.Separator33 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.umInsertAutoTextAuto81 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto8")
        Me.umInsertAutoTextAuto91 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto9")
        Me.Separator34 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator35 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ucFormPanelManager = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uxTXButtonbar = New TXTextControl.ButtonBar
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSectionPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSectionPanel.SuspendLayout()
        Me.uxSectionPanelContainer.SuspendLayout()
        CType(Me.uxFieldsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFieldsPanel.SuspendLayout()
        Me.uxFieldsPanelContainer.SuspendLayout()
        CType(Me.uxTIFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTIFieldDialogResult.SuspendLayout()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucFormCommandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umMainMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umMainToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.umMainToolbar.SuspendLayout()
        CType(Me.umcText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umcImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umcTextFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.umcTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.TopRebar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ucDatabaseDataset
        '
        Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
        Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'uxSectionPanel
        '
        Me.uxSectionPanel.InnerContainer = Me.uxSectionPanelContainer
        Me.uxSectionPanel.Location = New System.Drawing.Point(3, 81)
        Me.uxSectionPanel.Name = "uxSectionPanel"
        Me.uxSectionPanel.Size = New System.Drawing.Size(655, 568)
        Me.uxSectionPanel.TabIndex = 4
        Me.uxSectionPanel.Text = "Section"
        '
        'uxSectionPanelContainer
        '
        Me.uxSectionPanelContainer.Controls.Add(Me.uxTextControl)
        Me.uxSectionPanelContainer.Controls.Add(Me.uxRulerbar)
        Me.uxSectionPanelContainer.Location = New System.Drawing.Point(1, 23)
        Me.uxSectionPanelContainer.Name = "uxSectionPanelContainer"
        Me.uxSectionPanelContainer.Size = New System.Drawing.Size(653, 544)
        Me.uxSectionPanelContainer.TabIndex = 0
        '
        'uxTextControl
        '
        Me.uxTextControl.AllowDrop = True
        Me.uxTextControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTextControl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.uxTextControl.FormatListStyle = BRIROTEC.TextControlWrapper.ListStyleOption.BulletsAndNumbering
        Me.uxTextControl.Location = New System.Drawing.Point(0, 25)
        Me.uxTextControl.Name = "uxTextControl"
        Me.uxTextControl.ShowDatabaseFields = True
        Me.uxTextControl.ShowDatabaseSections = True
        Me.uxTextControl.Size = New System.Drawing.Size(653, 519)
        Me.uxTextControl.TabIndex = 0
        Me.uxTextControl.ViewMode = TXTextControl.ViewMode.PageView
        '
        'uxRulerbar
        '
        Me.uxRulerbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxRulerbar.Location = New System.Drawing.Point(0, 0)
        Me.uxRulerbar.Name = "uxRulerbar"
        Me.uxRulerbar.Size = New System.Drawing.Size(653, 25)
        Me.uxRulerbar.TabIndex = 1
        Me.uxRulerbar.Text = "RulerBar1"
        '
        'uxFieldsPanel
        '
        Me.uxFieldsPanel.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uxFieldsPanel.InnerContainer = Me.uxFieldsPanelContainer
        Me.uxFieldsPanel.Location = New System.Drawing.Point(658, 81)
        Me.uxFieldsPanel.Name = "uxFieldsPanel"
        Me.uxFieldsPanel.Size = New System.Drawing.Size(223, 568)
        Me.uxFieldsPanel.TabIndex = 4
        Me.uxFieldsPanel.Text = "Database Fields"
        Me.uxFieldsPanel.UseActiveCaptionStyle = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'uxFieldsPanelContainer
        '
        Me.uxFieldsPanelContainer.Controls.Add(Me.uxTIFields)
        Me.uxFieldsPanelContainer.Controls.Add(Me.uxTIFieldDialogResult)
        Me.uxFieldsPanelContainer.Location = New System.Drawing.Point(5, 23)
        Me.uxFieldsPanelContainer.Name = "uxFieldsPanelContainer"
        Me.uxFieldsPanelContainer.Size = New System.Drawing.Size(217, 544)
        Me.uxFieldsPanelContainer.TabIndex = 0
        '
        'uxTIFields
        '
        Me.uxTIFields.AllowColumnDrag = False
        Me.uxTIFields.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.uxTIFields.ColumnAutoResize = True
        Me.uxTIFields.DataMember = "DatabaseFields"
        Me.uxTIFields.DataSource = Me.ucDatabaseDataset
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>DatabaseFields</Caption><Columns Collectio" & _
            "n=""true""><Column0 ID=""Category""><Caption>Category</Caption><DataMember>Category" & _
            "</DataMember><HideWhenGrouped>True</HideWhenGrouped><Key>Category</Key><Position>" & _
            "0</Position><Width>37</Width></Column0><Column1 ID=""FieldKey""><Caption>FieldKey" & _
            "</Caption><TypeNameEmptyStringValue>System.String</TypeNameEmptyStringValue><Empt" & _
            "yStringValue /><DataMember>FieldKey</DataMember><Key>FieldKey</Key><Position>1</P" & _
            "osition><Selectable>False</Selectable><Visible>False</Visible><Width>52</Width></" & _
            "Column1><Column2 ID=""FieldCaption""><ButtonDisplayMode>Always</ButtonDisplayMode>" & _
            "<ButtonStyle>Ellipsis</ButtonStyle><Caption>Field</Caption><DataMember>FieldCapti" & _
            "on</DataMember><Key>FieldCaption</Key><Position>2</Position><Selectable>False</Se" & _
            "lectable><Width>197</Width></Column2><Column3 ID=""SQLStatement""><Caption>SQLStat" & _
            "ement</Caption><DataMember>SQLStatement</DataMember><Key>SQLStatement</Key><Posit" & _
            "ion>3</Position><Visible>False</Visible><Width>67</Width></Column3><Column4 ID=""" & _
            "IsMulti""><Caption>IsMulti</Caption><ColumnType>CheckBox</ColumnType><DataMember>" & _
            "IsMulti</DataMember><EditType>CheckBox</EditType><Key>IsMulti</Key><Position>4</P" & _
            "osition><Visible>False</Visible><Width>105</Width></Column4></Columns><GroupCondi" & _
            "tion ID="""" /><GroupMode>Collapsed</GroupMode><Groups Collection=""true""><Gro" & _
            "up0 ID=""Group0""><ColIndex>0</ColIndex><GroupInterval>Value</GroupInterval></Grou" & _
            "p0></Groups><Key>DatabaseFields</Key><SortKeys Collection=""true""><SortKey0 ID=""" & _
            "SortKey0""><ColIndex>2</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutD" & _
            "ata>"
        Me.uxTIFields.DesignTimeLayout = GridEXLayout1
        Me.uxTIFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTIFields.GroupByBoxVisible = False
        Me.uxTIFields.Location = New System.Drawing.Point(0, 0)
        Me.uxTIFields.Name = "uxTIFields"
        Me.uxTIFields.Size = New System.Drawing.Size(217, 508)
        Me.uxTIFields.TabIndex = 4
        '
        'uxTIFieldDialogResult
        '
        Me.uxTIFieldDialogResult.BackColor = System.Drawing.Color.Transparent
        Me.uxTIFieldDialogResult.Controls.Add(Me.uxTINewField)
        Me.uxTIFieldDialogResult.Controls.Add(Me.uxTIShowFieldNames)
        Me.uxTIFieldDialogResult.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uxTIFieldDialogResult.Location = New System.Drawing.Point(0, 508)
        Me.uxTIFieldDialogResult.Name = "uxTIFieldDialogResult"
        Me.uxTIFieldDialogResult.Size = New System.Drawing.Size(217, 36)
        Me.uxTIFieldDialogResult.TabIndex = 3
        '
        'uxTINewField
        '
        Me.uxTINewField.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTINewField.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxTINewField.Location = New System.Drawing.Point(144, 8)
        Me.uxTINewField.Name = "uxTINewField"
        Me.uxTINewField.Size = New System.Drawing.Size(68, 23)
        Me.uxTINewField.TabIndex = 2
        Me.uxTINewField.Text = "New Field"
        '
        'uxTIShowFieldNames
        '
        Me.uxTIShowFieldNames.BackColor = System.Drawing.SystemColors.Control
        Me.uxTIShowFieldNames.Checked = True
        Me.uxTIShowFieldNames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxTIShowFieldNames.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.uxTIShowFieldNames.Location = New System.Drawing.Point(8, 8)
        Me.uxTIShowFieldNames.Name = "uxTIShowFieldNames"
        Me.uxTIShowFieldNames.Size = New System.Drawing.Size(120, 24)
        Me.uxTIShowFieldNames.TabIndex = 0
        Me.uxTIShowFieldNames.Text = "Show Field Names"
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.ucFormCommandManager
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 652)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(884, 0)
        Me.BottomRebar1.TabIndex = 15
        '
        'ucFormCommandManager
        '
        Me.ucFormCommandManager.AllowClose = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ucFormCommandManager.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ucFormCommandManager.AllowMerge = False
        Me.ucFormCommandManager.AlwaysShowFullMenus = True
        Me.ucFormCommandManager.BottomRebar = Me.BottomRebar1
        Me.ucFormCommandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.umMainMenu, Me.umMainToolbar})
        Me.ucFormCommandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditMenu, Me.umInsertMenu, Me.umFormatMenu, Me.umToolsMenu, Me.umTableMenu, Me.umDatabaseMenu, Me.umEditUndo, Me.umEditRedo, Me.umEditCut, Me.umEditCopy, Me.umEditPaste, Me.umEditDelete, Me.umEditSelectAll, Me.umEditFind, Me.umEditFindReplace, Me.umInsertFile, Me.umInsertImage, Me.umInsertTextFrame, Me.umInsertField, Me.umInsertPageBreak, Me.umInsertAutoTextMenu, Me.umInsertAutoTextAuto1, Me.umInsertAutoTextAuto2, Me.umInsertAutoTextAuto3, Me.umInsertAutoTextAuto4, Me.umInsertAutoTextAuto5, Me.umInsertAutoTextAuto6, Me.umInsertAutoTextAuto7, Me.umInsertAutoTextAuto8, Me.umInsertAutoTextAuto9, Me.umFormatCharacter, Me.umFormatParagraph, Me.umFormatStyles, Me.umFormatImage, Me.umFormatTextBox, Me.umFormatTextColor, Me.umFormatTextHighlightColor, Me.umFormatListStyleMenu, Me.umFormatListStyleAttributes, Me.umFormatListStyleIncreaseLevel, Me.umFormatListStyleDecreaseLevel, Me.umFormatListStyleFormat1, Me.umFormatListStyleFormat2, Me.umFormatListStyleFormat3, Me.umFormatListStyleFormat4, Me.umFormatListStyleFormat5, Me.umFormatListStyleFormat6, Me.umToolsSpellCheck, Me.umToolsDocumentStatistics, Me.umTableInsertMenu, Me.umTableDeleteMenu, Me.umTableSelectMenu, Me.umTableInsertTable, Me.umTableInsertRows, Me.umTableInsertColumns, Me.umTableDeleteTable, Me.umTableDeleteRows, Me.umTableDeleteColumns, Me.umTableSelectTable, Me.umTableSelectRow, Me.umTableSelectCell, Me.umTableGridLines, Me.umTableProperties, Me.umToolsThesuarusCheck, Me.umTextFormatContextMenu, Me.umPageSize, Me.PageSizeLabel})
        Me.ucFormCommandManager.ContainerControl = Me
        Me.ucFormCommandManager.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.umcText, Me.umcImage, Me.umcTextFrame, Me.umcTable})
        Me.ucFormCommandManager.Id = New System.Guid("ef74c962-e694-466b-b16f-eef3f4535cb6")
        Me.ucFormCommandManager.ImageList = Me.ucSmallImageList
        Me.ucFormCommandManager.LeftRebar = Me.LeftRebar1
        Me.ucFormCommandManager.LockCommandBars = True
        Me.ucFormCommandManager.RightRebar = Me.RightRebar1
        Me.ucFormCommandManager.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ucFormCommandManager.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ucFormCommandManager.TopRebar = Me.TopRebar1
        Me.ucFormCommandManager.UseThemes = False
        Me.ucFormCommandManager.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'umMainMenu
        '
        Me.umMainMenu.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.MenuBar
        Me.umMainMenu.CommandManager = Me.ucFormCommandManager
        Me.umMainMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditMenu1, Me.umInsertMenu1, Me.umFormatMenu1, Me.umToolsMenu1, Me.umTableMenu1, Me.umDatabaseMenu1})
        Me.umMainMenu.Key = "Main Menu"
        Me.umMainMenu.Location = New System.Drawing.Point(0, 0)
        Me.umMainMenu.Name = "umMainMenu"
        Me.umMainMenu.RowIndex = 0
        Me.umMainMenu.Size = New System.Drawing.Size(884, 24)
        Me.umMainMenu.TabIndex = 0
        Me.umMainMenu.Text = "Main Menu"
        '
        'umEditMenu1
        '
        Me.umEditMenu1.Key = "Edit Menu"
        Me.umEditMenu1.Name = "umEditMenu1"
        '
        'umInsertMenu1
        '
        Me.umInsertMenu1.Key = "Insert Menu"
        Me.umInsertMenu1.Name = "umInsertMenu1"
        '
        'umFormatMenu1
        '
        Me.umFormatMenu1.Key = "Format Menu"
        Me.umFormatMenu1.Name = "umFormatMenu1"
        '
        'umToolsMenu1
        '
        Me.umToolsMenu1.Key = "Tools Menu"
        Me.umToolsMenu1.Name = "umToolsMenu1"
        '
        'umTableMenu1
        '
        Me.umTableMenu1.Key = "Table Menu"
        Me.umTableMenu1.Name = "umTableMenu1"
        '
        'umDatabaseMenu1
        '
        Me.umDatabaseMenu1.Key = "Database Menu"
        Me.umDatabaseMenu1.Name = "umDatabaseMenu1"
        '
        'umMainToolbar
        '
        Me.umMainToolbar.CommandManager = Me.ucFormCommandManager
        Me.umMainToolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditCut2, Me.umEditCopy2, Me.umEditPaste2, Me.Separator29, Me.umEditUndo2, Me.umEditRedo2, Me.Separator30, Me.umEditFind2, Me.Separator31, Me.umToolsSpellCheck2, Me.Separator1, Me.umPageSizeLabel1, Me.umPageSize1})
        Me.umMainToolbar.Key = "Main Toolbar"
        Me.umMainToolbar.Location = New System.Drawing.Point(0, 24)
        Me.umMainToolbar.Name = "umMainToolbar"
        Me.umMainToolbar.RowIndex = 1
        Me.umMainToolbar.Size = New System.Drawing.Size(300, 26)
        Me.umMainToolbar.TabIndex = 1
        Me.umMainToolbar.Text = "Main Toolbar"
        '
        'umEditCut2
        '
        Me.umEditCut2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umEditCut2.Key = "EditCut"
        Me.umEditCut2.Name = "umEditCut2"
        '
        'umEditCopy2
        '
        Me.umEditCopy2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umEditCopy2.Key = "EditCopy"
        Me.umEditCopy2.Name = "umEditCopy2"
        '
        'umEditPaste2
        '
        Me.umEditPaste2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umEditPaste2.Key = "EditPaste"
        Me.umEditPaste2.Name = "umEditPaste2"
        '
        'Separator29
        '
        Me.Separator29.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator29.Key = "Separator"
        Me.Separator29.Name = "Separator29"
        '
        'umEditUndo2
        '
        Me.umEditUndo2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umEditUndo2.Key = "EditUndo"
        Me.umEditUndo2.Name = "umEditUndo2"
        '
        'umEditRedo2
        '
        Me.umEditRedo2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umEditRedo2.Key = "EditRedo"
        Me.umEditRedo2.Name = "umEditRedo2"
        '
        'Separator30
        '
        Me.Separator30.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator30.Key = "Separator"
        Me.Separator30.Name = "Separator30"
        '
        'umEditFind2
        '
        Me.umEditFind2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umEditFind2.Key = "EditFind"
        Me.umEditFind2.Name = "umEditFind2"
        '
        'Separator31
        '
        Me.Separator31.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator31.Key = "Separator"
        Me.Separator31.Name = "Separator31"
        '
        'umToolsSpellCheck2
        '
        Me.umToolsSpellCheck2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umToolsSpellCheck2.Key = "ToolsSpellCheck"
        Me.umToolsSpellCheck2.Name = "umToolsSpellCheck2"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'umPageSizeLabel1
        '
        Me.umPageSizeLabel1.Key = "PageSizeLabel"
        Me.umPageSizeLabel1.Name = "umPageSizeLabel1"
        '
        'umPageSize1
        '
        Me.umPageSize1.Control = Me.uxPageWidth
        Me.umPageSize1.Key = "PageSize"
        Me.umPageSize1.Name = "umPageSize1"
        '
        'uxPageWidth
        '
        Me.uxPageWidth.BorderStyle = Janus.Windows.UI.BorderStyle.None
        Me.uxPageWidth.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.Text = "8.5"""
        UiComboBoxItem1.Value = CType(850, Short)
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.Text = "11"""
        UiComboBoxItem2.Value = CType(1100, Short)
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.Text = "14"""
        UiComboBoxItem3.Value = CType(1400, Short)
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.Text = "17"""
        UiComboBoxItem4.Value = CType(1700, Short)
        Me.uxPageWidth.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3, UiComboBoxItem4})
        Me.uxPageWidth.Location = New System.Drawing.Point(247, 3)
        Me.uxPageWidth.Name = "uxPageWidth"
        Me.uxPageWidth.SelectedIndex = 0
        Me.uxPageWidth.SelectedValue = CType(850, Short)
        Me.uxPageWidth.Size = New System.Drawing.Size(50, 20)
        Me.uxPageWidth.TabIndex = 10
        Me.uxPageWidth.Text = "8.5"""
        Me.uxPageWidth.UseThemes = False
        '
        'umEditMenu
        '
        Me.umEditMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditUndo1, Me.umEditRedo1, Me.Separator5, Me.umEditCut1, Me.umEditCopy1, Me.umEditPaste1, Me.umEditDelete1, Me.Separator6, Me.umEditSelectAll1, Me.Separator7, Me.umEditFind1, Me.umEditFindReplace1})
        Me.umEditMenu.Key = "Edit Menu"
        Me.umEditMenu.Name = "umEditMenu"
        Me.umEditMenu.Text = "&Edit"
        '
        'umEditUndo1
        '
        Me.umEditUndo1.Key = "EditUndo"
        Me.umEditUndo1.Name = "umEditUndo1"
        '
        'umEditRedo1
        '
        Me.umEditRedo1.Key = "EditRedo"
        Me.umEditRedo1.Name = "umEditRedo1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'umEditCut1
        '
        Me.umEditCut1.Key = "EditCut"
        Me.umEditCut1.Name = "umEditCut1"
        '
        'umEditCopy1
        '
        Me.umEditCopy1.Key = "EditCopy"
        Me.umEditCopy1.Name = "umEditCopy1"
        '
        'umEditPaste1
        '
        Me.umEditPaste1.Key = "EditPaste"
        Me.umEditPaste1.Name = "umEditPaste1"
        '
        'umEditDelete1
        '
        Me.umEditDelete1.Key = "EditDelete"
        Me.umEditDelete1.Name = "umEditDelete1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'umEditSelectAll1
        '
        Me.umEditSelectAll1.Key = "EditSelectAll"
        Me.umEditSelectAll1.Name = "umEditSelectAll1"
        '
        'Separator7
        '
        Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator7.Key = "Separator"
        Me.Separator7.Name = "Separator7"
        '
        'umEditFind1
        '
        Me.umEditFind1.Key = "EditFind"
        Me.umEditFind1.Name = "umEditFind1"
        '
        'umEditFindReplace1
        '
        Me.umEditFindReplace1.Key = "EditFindReplace"
        Me.umEditFindReplace1.Name = "umEditFindReplace1"
        '
        'umInsertMenu
        '
        Me.umInsertMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umInsertFile1, Me.umInsertImage1, Me.umInsertField1, Me.umInsertTextFrame1, Me.Separator11, Me.umInsertPageBreak1, Me.Separator12, Me.umInsertAutoTextMenu1})
        Me.umInsertMenu.Key = "Insert Menu"
        Me.umInsertMenu.Name = "umInsertMenu"
        Me.umInsertMenu.Text = "&Insert"
        '
        'umInsertFile1
        '
        Me.umInsertFile1.Key = "InsertFile"
        Me.umInsertFile1.Name = "umInsertFile1"
        '
        'umInsertImage1
        '
        Me.umInsertImage1.Key = "InsertImage"
        Me.umInsertImage1.Name = "umInsertImage1"
        '
        'umInsertField1
        '
        Me.umInsertField1.Key = "InsertField"
        Me.umInsertField1.Name = "umInsertField1"
        '
        'umInsertTextFrame1
        '
        Me.umInsertTextFrame1.Key = "InsertTextFrame"
        Me.umInsertTextFrame1.Name = "umInsertTextFrame1"
        '
        'Separator11
        '
        Me.Separator11.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator11.Key = "Separator"
        Me.Separator11.Name = "Separator11"
        '
        'umInsertPageBreak1
        '
        Me.umInsertPageBreak1.Key = "InsertPageBreak"
        Me.umInsertPageBreak1.Name = "umInsertPageBreak1"
        '
        'Separator12
        '
        Me.Separator12.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator12.Key = "Separator"
        Me.Separator12.Name = "Separator12"
        '
        'umInsertAutoTextMenu1
        '
        Me.umInsertAutoTextMenu1.Key = "InsertAutoTextMenu"
        Me.umInsertAutoTextMenu1.Name = "umInsertAutoTextMenu1"
        '
        'umFormatMenu
        '
        Me.umFormatMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatCharacter1, Me.umFormatParagraph1, Me.Separator14, Me.umFormatStyles1, Me.umFormatImage1, Me.Separator15, Me.umFormatListStyleMenu1, Me.Separator16, Me.umFormatTextColor1, Me.umFormatTextHighlightColor1})
        Me.umFormatMenu.Key = "Format Menu"
        Me.umFormatMenu.Name = "umFormatMenu"
        Me.umFormatMenu.Text = "&Format"
        '
        'umFormatCharacter1
        '
        Me.umFormatCharacter1.Key = "FormatCharacter"
        Me.umFormatCharacter1.Name = "umFormatCharacter1"
        '
        'umFormatParagraph1
        '
        Me.umFormatParagraph1.Key = "FormatParagraph"
        Me.umFormatParagraph1.Name = "umFormatParagraph1"
        '
        'Separator14
        '
        Me.Separator14.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator14.Key = "Separator"
        Me.Separator14.Name = "Separator14"
        '
        'umFormatStyles1
        '
        Me.umFormatStyles1.Key = "FormatStyles"
        Me.umFormatStyles1.Name = "umFormatStyles1"
        '
        'umFormatImage1
        '
        Me.umFormatImage1.Key = "FormatImage"
        Me.umFormatImage1.Name = "umFormatImage1"
        '
        'Separator15
        '
        Me.Separator15.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator15.Key = "Separator"
        Me.Separator15.Name = "Separator15"
        '
        'umFormatListStyleMenu1
        '
        Me.umFormatListStyleMenu1.Key = "FormatListStyleMenu"
        Me.umFormatListStyleMenu1.Name = "umFormatListStyleMenu1"
        '
        'Separator16
        '
        Me.Separator16.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator16.Key = "Separator"
        Me.Separator16.Name = "Separator16"
        '
        'umFormatTextColor1
        '
        Me.umFormatTextColor1.Key = "FormatTextColor"
        Me.umFormatTextColor1.Name = "umFormatTextColor1"
        '
        'umFormatTextHighlightColor1
        '
        Me.umFormatTextHighlightColor1.Key = "FormatTextHighlightColor"
        Me.umFormatTextHighlightColor1.Name = "umFormatTextHighlightColor1"
        '
        'umToolsMenu
        '
        Me.umToolsMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umToolsSpellCheck1, Me.umToolsThesuarusCheck1})
        Me.umToolsMenu.Key = "Tools Menu"
        Me.umToolsMenu.Name = "umToolsMenu"
        Me.umToolsMenu.Text = "&Tools"
        '
        'umToolsSpellCheck1
        '
        Me.umToolsSpellCheck1.Key = "ToolsSpellCheck"
        Me.umToolsSpellCheck1.Name = "umToolsSpellCheck1"
        '
        'umToolsThesuarusCheck1
        '
        Me.umToolsThesuarusCheck1.Key = "ToolsThesuarusCheck"
        Me.umToolsThesuarusCheck1.Name = "umToolsThesuarusCheck1"
        '
        'umTableMenu
        '
        Me.umTableMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTableInsertMenu1, Me.umTableDeleteMenu1, Me.umTableSelectMenu1, Me.Separator18, Me.umTableGridLines1, Me.Separator19, Me.umTableProperties1})
        Me.umTableMenu.Key = "Table Menu"
        Me.umTableMenu.Name = "umTableMenu"
        Me.umTableMenu.Text = "T&able"
        '
        'umTableInsertMenu1
        '
        Me.umTableInsertMenu1.Key = "TableInsertMenu"
        Me.umTableInsertMenu1.Name = "umTableInsertMenu1"
        '
        'umTableDeleteMenu1
        '
        Me.umTableDeleteMenu1.Key = "TableDeleteMenu"
        Me.umTableDeleteMenu1.Name = "umTableDeleteMenu1"
        '
        'umTableSelectMenu1
        '
        Me.umTableSelectMenu1.Key = "TableSelectMenu"
        Me.umTableSelectMenu1.Name = "umTableSelectMenu1"
        '
        'Separator18
        '
        Me.Separator18.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator18.Key = "Separator"
        Me.Separator18.Name = "Separator18"
        '
        'umTableGridLines1
        '
        Me.umTableGridLines1.Key = "TableGridLines"
        Me.umTableGridLines1.Name = "umTableGridLines1"
        '
        'Separator19
        '
        Me.Separator19.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator19.Key = "Separator"
        Me.Separator19.Name = "Separator19"
        '
        'umTableProperties1
        '
        Me.umTableProperties1.Key = "TableProperties"
        Me.umTableProperties1.Name = "umTableProperties1"
        '
        'umDatabaseMenu
        '
        Me.umDatabaseMenu.Key = "Database Menu"
        Me.umDatabaseMenu.Name = "umDatabaseMenu"
        Me.umDatabaseMenu.Text = "&Database"
        Me.umDatabaseMenu.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'umEditUndo
        '
        Me.umEditUndo.ImageIndex = 3
        Me.umEditUndo.Key = "EditUndo"
        Me.umEditUndo.Name = "umEditUndo"
        Me.umEditUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.umEditUndo.Text = "&Undo"
        '
        'umEditRedo
        '
        Me.umEditRedo.ImageIndex = 4
        Me.umEditRedo.Key = "EditRedo"
        Me.umEditRedo.Name = "umEditRedo"
        Me.umEditRedo.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        Me.umEditRedo.Text = "&Redo"
        '
        'umEditCut
        '
        Me.umEditCut.ImageIndex = 5
        Me.umEditCut.Key = "EditCut"
        Me.umEditCut.Name = "umEditCut"
        Me.umEditCut.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.umEditCut.Text = "Cu&t"
        '
        'umEditCopy
        '
        Me.umEditCopy.ImageIndex = 6
        Me.umEditCopy.Key = "EditCopy"
        Me.umEditCopy.Name = "umEditCopy"
        Me.umEditCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.umEditCopy.Text = "&Copy"
        '
        'umEditPaste
        '
        Me.umEditPaste.ImageIndex = 7
        Me.umEditPaste.Key = "EditPaste"
        Me.umEditPaste.Name = "umEditPaste"
        Me.umEditPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.umEditPaste.Text = "&Paste"
        '
        'umEditDelete
        '
        Me.umEditDelete.ImageIndex = 8
        Me.umEditDelete.Key = "EditDelete"
        Me.umEditDelete.Name = "umEditDelete"
        Me.umEditDelete.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.umEditDelete.Text = "&Delete"
        '
        'umEditSelectAll
        '
        Me.umEditSelectAll.Key = "EditSelectAll"
        Me.umEditSelectAll.Name = "umEditSelectAll"
        Me.umEditSelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.umEditSelectAll.Text = "&Select All"
        '
        'umEditFind
        '
        Me.umEditFind.ImageIndex = 9
        Me.umEditFind.Key = "EditFind"
        Me.umEditFind.Name = "umEditFind"
        Me.umEditFind.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.umEditFind.Text = "&Find..."
        '
        'umEditFindReplace
        '
        Me.umEditFindReplace.ImageIndex = 10
        Me.umEditFindReplace.Key = "EditFindReplace"
        Me.umEditFindReplace.Name = "umEditFindReplace"
        Me.umEditFindReplace.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.umEditFindReplace.Text = "Find && R&eplace..."
        '
        'umInsertFile
        '
        Me.umInsertFile.Key = "InsertFile"
        Me.umInsertFile.Name = "umInsertFile"
        Me.umInsertFile.Text = "&File..."
        '
        'umInsertImage
        '
        Me.umInsertImage.Key = "InsertImage"
        Me.umInsertImage.Name = "umInsertImage"
        Me.umInsertImage.Text = "&Image..."
        '
        'umInsertTextFrame
        '
        Me.umInsertTextFrame.Key = "InsertTextFrame"
        Me.umInsertTextFrame.Name = "umInsertTextFrame"
        Me.umInsertTextFrame.Text = "Text &Frame"
        '
        'umInsertField
        '
        Me.umInsertField.Key = "InsertField"
        Me.umInsertField.Name = "umInsertField"
        Me.umInsertField.Text = "&Text Field"
        Me.umInsertField.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'umInsertPageBreak
        '
        Me.umInsertPageBreak.Key = "InsertPageBreak"
        Me.umInsertPageBreak.Name = "umInsertPageBreak"
        Me.umInsertPageBreak.Text = "Page Break"
        '
        'umInsertAutoTextMenu
        '
        Me.umInsertAutoTextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umInsertAutoTextAuto31, Me.umInsertAutoTextAuto11, Me.umInsertAutoTextAuto21, Me.Separator21, Me.umInsertAutoTextAuto41, Me.Separator22, Me.umInsertAutoTextAuto51, Me.umInsertAutoTextAuto61})
        Me.umInsertAutoTextMenu.Key = "InsertAutoTextMenu"
        Me.umInsertAutoTextMenu.Name = "umInsertAutoTextMenu"
        Me.umInsertAutoTextMenu.Text = "&Auto Text"
        '
        'umInsertAutoTextAuto31
        '
        Me.umInsertAutoTextAuto31.Key = "InsertAutoTextAuto3"
        Me.umInsertAutoTextAuto31.Name = "umInsertAutoTextAuto31"
        '
        'umInsertAutoTextAuto11
        '
        Me.umInsertAutoTextAuto11.Key = "InsertAutoTextAuto1"
        Me.umInsertAutoTextAuto11.Name = "umInsertAutoTextAuto11"
        '
        'umInsertAutoTextAuto21
        '
        Me.umInsertAutoTextAuto21.Key = "InsertAutoTextAuto2"
        Me.umInsertAutoTextAuto21.Name = "umInsertAutoTextAuto21"
        '
        'Separator21
        '
        Me.Separator21.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator21.Key = "Separator"
        Me.Separator21.Name = "Separator21"
        '
        'umInsertAutoTextAuto41
        '
        Me.umInsertAutoTextAuto41.Key = "InsertAutoTextAuto4"
        Me.umInsertAutoTextAuto41.Name = "umInsertAutoTextAuto41"
        '
        'Separator22
        '
        Me.Separator22.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator22.Key = "Separator"
        Me.Separator22.Name = "Separator22"
        '
        'umInsertAutoTextAuto51
        '
        Me.umInsertAutoTextAuto51.Key = "InsertAutoTextAuto5"
        Me.umInsertAutoTextAuto51.Name = "umInsertAutoTextAuto51"
        '
        'umInsertAutoTextAuto61
        '
        Me.umInsertAutoTextAuto61.Key = "InsertAutoTextAuto6"
        Me.umInsertAutoTextAuto61.Name = "umInsertAutoTextAuto61"
        '
        'umInsertAutoTextAuto1
        '
        Me.umInsertAutoTextAuto1.Key = "InsertAutoTextAuto1"
        Me.umInsertAutoTextAuto1.Name = "umInsertAutoTextAuto1"
        Me.umInsertAutoTextAuto1.Text = "- Page -"
        '
        'umInsertAutoTextAuto2
        '
        Me.umInsertAutoTextAuto2.Key = "InsertAutoTextAuto2"
        Me.umInsertAutoTextAuto2.Name = "umInsertAutoTextAuto2"
        Me.umInsertAutoTextAuto2.Text = "Page X of Y"
        '
        'umInsertAutoTextAuto3
        '
        Me.umInsertAutoTextAuto3.Key = "InsertAutoTextAuto3"
        Me.umInsertAutoTextAuto3.Name = "umInsertAutoTextAuto3"
        Me.umInsertAutoTextAuto3.Text = "Page #"
        '
        'umInsertAutoTextAuto4
        '
        Me.umInsertAutoTextAuto4.Key = "InsertAutoTextAuto4"
        Me.umInsertAutoTextAuto4.Name = "umInsertAutoTextAuto4"
        Me.umInsertAutoTextAuto4.Text = "Date and Time"
        '
        'umInsertAutoTextAuto5
        '
        Me.umInsertAutoTextAuto5.Key = "InsertAutoTextAuto5"
        Me.umInsertAutoTextAuto5.Name = "umInsertAutoTextAuto5"
        Me.umInsertAutoTextAuto5.Text = "Filename"
        '
        'umInsertAutoTextAuto6
        '
        Me.umInsertAutoTextAuto6.Key = "InsertAutoTextAuto6"
        Me.umInsertAutoTextAuto6.Name = "umInsertAutoTextAuto6"
        Me.umInsertAutoTextAuto6.Text = "Filename && Path"
        '
        'umInsertAutoTextAuto7
        '
        Me.umInsertAutoTextAuto7.ImageIndex = 12
        Me.umInsertAutoTextAuto7.Key = "InsertAutoTextAuto7"
        Me.umInsertAutoTextAuto7.Name = "umInsertAutoTextAuto7"
        Me.umInsertAutoTextAuto7.Text = "Page Count"
        '
        'umInsertAutoTextAuto8
        '
        Me.umInsertAutoTextAuto8.ImageIndex = 13
        Me.umInsertAutoTextAuto8.Key = "InsertAutoTextAuto8"
        Me.umInsertAutoTextAuto8.Name = "umInsertAutoTextAuto8"
        Me.umInsertAutoTextAuto8.Text = "&Date"
        '
        'umInsertAutoTextAuto9
        '
        Me.umInsertAutoTextAuto9.ImageIndex = 14
        Me.umInsertAutoTextAuto9.Key = "InsertAutoTextAuto9"
        Me.umInsertAutoTextAuto9.Name = "umInsertAutoTextAuto9"
        Me.umInsertAutoTextAuto9.Text = "&Time"
        '
        'umFormatCharacter
        '
        Me.umFormatCharacter.ImageIndex = 22
        Me.umFormatCharacter.Key = "FormatCharacter"
        Me.umFormatCharacter.Name = "umFormatCharacter"
        Me.umFormatCharacter.Text = "&Character..."
        '
        'umFormatParagraph
        '
        Me.umFormatParagraph.Key = "FormatParagraph"
        Me.umFormatParagraph.Name = "umFormatParagraph"
        Me.umFormatParagraph.Text = "&Paragraph..."
        '
        'umFormatStyles
        '
        Me.umFormatStyles.Key = "FormatStyles"
        Me.umFormatStyles.Name = "umFormatStyles"
        Me.umFormatStyles.Text = "&Styles..."
        '
        'umFormatImage
        '
        Me.umFormatImage.Key = "FormatImage"
        Me.umFormatImage.Name = "umFormatImage"
        Me.umFormatImage.Text = "&Image..."
        '
        'umFormatTextBox
        '
        Me.umFormatTextBox.Key = "FormatTextBox"
        Me.umFormatTextBox.Name = "umFormatTextBox"
        Me.umFormatTextBox.Text = "Text &Box..."
        '
        'umFormatTextColor
        '
        Me.umFormatTextColor.ImageIndex = 23
        Me.umFormatTextColor.Key = "FormatTextColor"
        Me.umFormatTextColor.Name = "umFormatTextColor"
        Me.umFormatTextColor.Text = "T&ext Color..."
        '
        'umFormatTextHighlightColor
        '
        Me.umFormatTextHighlightColor.ImageIndex = 24
        Me.umFormatTextHighlightColor.Key = "FormatTextHighlightColor"
        Me.umFormatTextHighlightColor.Name = "umFormatTextHighlightColor"
        Me.umFormatTextHighlightColor.Text = "Text Hi&ghlight Color..."
        '
        'umFormatListStyleMenu
        '
        Me.umFormatListStyleMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatListStyleAttributes1, Me.Separator23, Me.umFormatListStyleIncreaseLevel1, Me.umFormatListStyleDecreaseLevel1, Me.Separator24, Me.umFormatListStyleFormat11, Me.umFormatListStyleFormat21, Me.umFormatListStyleFormat31, Me.umFormatListStyleFormat41, Me.umFormatListStyleFormat51, Me.umFormatListStyleFormat61})
        Me.umFormatListStyleMenu.Key = "FormatListStyleMenu"
        Me.umFormatListStyleMenu.Name = "umFormatListStyleMenu"
        Me.umFormatListStyleMenu.Text = "Bullets && &Numbering"
        '
        'umFormatListStyleAttributes1
        '
        Me.umFormatListStyleAttributes1.Key = "FormatListStyleAttributes"
        Me.umFormatListStyleAttributes1.Name = "umFormatListStyleAttributes1"
        '
        'Separator23
        '
        Me.Separator23.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator23.Key = "Separator"
        Me.Separator23.Name = "Separator23"
        '
        'umFormatListStyleIncreaseLevel1
        '
        Me.umFormatListStyleIncreaseLevel1.Key = "FormatListStyleIncreaseLevel"
        Me.umFormatListStyleIncreaseLevel1.Name = "umFormatListStyleIncreaseLevel1"
        '
        'umFormatListStyleDecreaseLevel1
        '
        Me.umFormatListStyleDecreaseLevel1.Key = "FormatListStyleDecreaseLevel"
        Me.umFormatListStyleDecreaseLevel1.Name = "umFormatListStyleDecreaseLevel1"
        '
        'Separator24
        '
        Me.Separator24.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator24.Key = "Separator"
        Me.Separator24.Name = "Separator24"
        '
        'umFormatListStyleFormat11
        '
        Me.umFormatListStyleFormat11.Key = "FormatListStyleFormat1"
        Me.umFormatListStyleFormat11.Name = "umFormatListStyleFormat11"
        '
        'umFormatListStyleFormat21
        '
        Me.umFormatListStyleFormat21.Key = "FormatListStyleFormat2"
        Me.umFormatListStyleFormat21.Name = "umFormatListStyleFormat21"
        '
        'umFormatListStyleFormat31
        '
        Me.umFormatListStyleFormat31.Key = "FormatListStyleFormat3"
        Me.umFormatListStyleFormat31.Name = "umFormatListStyleFormat31"
        '
        'umFormatListStyleFormat41
        '
        Me.umFormatListStyleFormat41.Key = "FormatListStyleFormat4"
        Me.umFormatListStyleFormat41.Name = "umFormatListStyleFormat41"
        '
        'umFormatListStyleFormat51
        '
        Me.umFormatListStyleFormat51.Key = "FormatListStyleFormat5"
        Me.umFormatListStyleFormat51.Name = "umFormatListStyleFormat51"
        '
        'umFormatListStyleFormat61
        '
        Me.umFormatListStyleFormat61.Key = "FormatListStyleFormat6"
        Me.umFormatListStyleFormat61.Name = "umFormatListStyleFormat61"
        '
        'umFormatListStyleAttributes
        '
        Me.umFormatListStyleAttributes.Key = "FormatListStyleAttributes"
        Me.umFormatListStyleAttributes.Name = "umFormatListStyleAttributes"
        Me.umFormatListStyleAttributes.Text = "&Attributes..."
        '
        'umFormatListStyleIncreaseLevel
        '
        Me.umFormatListStyleIncreaseLevel.ImageIndex = 21
        Me.umFormatListStyleIncreaseLevel.Key = "FormatListStyleIncreaseLevel"
        Me.umFormatListStyleIncreaseLevel.Name = "umFormatListStyleIncreaseLevel"
        Me.umFormatListStyleIncreaseLevel.Text = "&Increase Level"
        '
        'umFormatListStyleDecreaseLevel
        '
        Me.umFormatListStyleDecreaseLevel.ImageIndex = 20
        Me.umFormatListStyleDecreaseLevel.Key = "FormatListStyleDecreaseLevel"
        Me.umFormatListStyleDecreaseLevel.Name = "umFormatListStyleDecreaseLevel"
        Me.umFormatListStyleDecreaseLevel.Text = "&Decrease Level"
        '
        'umFormatListStyleFormat1
        '
        Me.umFormatListStyleFormat1.Key = "FormatListStyleFormat1"
        Me.umFormatListStyleFormat1.Name = "umFormatListStyleFormat1"
        Me.umFormatListStyleFormat1.Text = "&1, 2, 3"
        '
        'umFormatListStyleFormat2
        '
        Me.umFormatListStyleFormat2.Key = "FormatListStyleFormat2"
        Me.umFormatListStyleFormat2.Name = "umFormatListStyleFormat2"
        Me.umFormatListStyleFormat2.Text = "A, &B, C"
        '
        'umFormatListStyleFormat3
        '
        Me.umFormatListStyleFormat3.Key = "FormatListStyleFormat3"
        Me.umFormatListStyleFormat3.Name = "umFormatListStyleFormat3"
        Me.umFormatListStyleFormat3.Text = "a, b, &c"
        '
        'umFormatListStyleFormat4
        '
        Me.umFormatListStyleFormat4.Key = "FormatListStyleFormat4"
        Me.umFormatListStyleFormat4.Name = "umFormatListStyleFormat4"
        Me.umFormatListStyleFormat4.Text = "&I, II, III, IV"
        '
        'umFormatListStyleFormat5
        '
        Me.umFormatListStyleFormat5.Key = "FormatListStyleFormat5"
        Me.umFormatListStyleFormat5.Name = "umFormatListStyleFormat5"
        Me.umFormatListStyleFormat5.Text = "i, ii, iii, i&v"
        '
        'umFormatListStyleFormat6
        '
        Me.umFormatListStyleFormat6.Key = "FormatListStyleFormat6"
        Me.umFormatListStyleFormat6.Name = "umFormatListStyleFormat6"
        Me.umFormatListStyleFormat6.Text = "B&ullets"
        '
        'umToolsSpellCheck
        '
        Me.umToolsSpellCheck.ImageIndex = 25
        Me.umToolsSpellCheck.Key = "ToolsSpellCheck"
        Me.umToolsSpellCheck.Name = "umToolsSpellCheck"
        Me.umToolsSpellCheck.Text = "&Spell Check..."
        '
        'umToolsDocumentStatistics
        '
        Me.umToolsDocumentStatistics.Key = "ToolsDocumentStatistics"
        Me.umToolsDocumentStatistics.Name = "umToolsDocumentStatistics"
        Me.umToolsDocumentStatistics.Text = "&Document Statistics..."
        '
        'umTableInsertMenu
        '
        Me.umTableInsertMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTableInsertTable1, Me.umTableInsertRows1, Me.umTableInsertColumns1})
        Me.umTableInsertMenu.Key = "TableInsertMenu"
        Me.umTableInsertMenu.Name = "umTableInsertMenu"
        Me.umTableInsertMenu.Text = "&Insert"
        '
        'umTableInsertTable1
        '
        Me.umTableInsertTable1.Key = "TableInsertTable"
        Me.umTableInsertTable1.Name = "umTableInsertTable1"
        '
        'umTableInsertRows1
        '
        Me.umTableInsertRows1.Key = "TableInsertRows"
        Me.umTableInsertRows1.Name = "umTableInsertRows1"
        '
        'umTableInsertColumns1
        '
        Me.umTableInsertColumns1.Key = "TableInsertColumns"
        Me.umTableInsertColumns1.Name = "umTableInsertColumns1"
        '
        'umTableDeleteMenu
        '
        Me.umTableDeleteMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTableDeleteTable1, Me.umTableDeleteRows1, Me.umTableDeleteColumns1})
        Me.umTableDeleteMenu.Key = "TableDeleteMenu"
        Me.umTableDeleteMenu.Name = "umTableDeleteMenu"
        Me.umTableDeleteMenu.Text = "&Delete"
        '
        'umTableDeleteTable1
        '
        Me.umTableDeleteTable1.Key = "TableDeleteTable"
        Me.umTableDeleteTable1.Name = "umTableDeleteTable1"
        '
        'umTableDeleteRows1
        '
        Me.umTableDeleteRows1.Key = "TableDeleteRows"
        Me.umTableDeleteRows1.Name = "umTableDeleteRows1"
        '
        'umTableDeleteColumns1
        '
        Me.umTableDeleteColumns1.Key = "TableDeleteColumns"
        Me.umTableDeleteColumns1.Name = "umTableDeleteColumns1"
        '
        'umTableSelectMenu
        '
        Me.umTableSelectMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTableSelectTable1, Me.umTableSelectRow1, Me.umTableSelectCell1})
        Me.umTableSelectMenu.Key = "TableSelectMenu"
        Me.umTableSelectMenu.Name = "umTableSelectMenu"
        Me.umTableSelectMenu.Text = "&Select"
        '
        'umTableSelectTable1
        '
        Me.umTableSelectTable1.Key = "TableSelectTable"
        Me.umTableSelectTable1.Name = "umTableSelectTable1"
        '
        'umTableSelectRow1
        '
        Me.umTableSelectRow1.Key = "TableSelectRow"
        Me.umTableSelectRow1.Name = "umTableSelectRow1"
        '
        'umTableSelectCell1
        '
        Me.umTableSelectCell1.Key = "TableSelectCell"
        Me.umTableSelectCell1.Name = "umTableSelectCell1"
        '
        'umTableInsertTable
        '
        Me.umTableInsertTable.Key = "TableInsertTable"
        Me.umTableInsertTable.Name = "umTableInsertTable"
        Me.umTableInsertTable.Text = "&Table..."
        '
        'umTableInsertRows
        '
        Me.umTableInsertRows.Key = "TableInsertRows"
        Me.umTableInsertRows.Name = "umTableInsertRows"
        Me.umTableInsertRows.Text = "&Rows..."
        '
        'umTableInsertColumns
        '
        Me.umTableInsertColumns.Key = "TableInsertColumns"
        Me.umTableInsertColumns.Name = "umTableInsertColumns"
        Me.umTableInsertColumns.Text = "&Columns..."
        '
        'umTableDeleteTable
        '
        Me.umTableDeleteTable.Key = "TableDeleteTable"
        Me.umTableDeleteTable.Name = "umTableDeleteTable"
        Me.umTableDeleteTable.Text = "&Table"
        '
        'umTableDeleteRows
        '
        Me.umTableDeleteRows.Key = "TableDeleteRows"
        Me.umTableDeleteRows.Name = "umTableDeleteRows"
        Me.umTableDeleteRows.Text = "&Row(s)"
        '
        'umTableDeleteColumns
        '
        Me.umTableDeleteColumns.Key = "TableDeleteColumns"
        Me.umTableDeleteColumns.Name = "umTableDeleteColumns"
        Me.umTableDeleteColumns.Text = "&Column(s)"
        '
        'umTableSelectTable
        '
        Me.umTableSelectTable.Key = "TableSelectTable"
        Me.umTableSelectTable.Name = "umTableSelectTable"
        Me.umTableSelectTable.Text = "&Table"
        '
        'umTableSelectRow
        '
        Me.umTableSelectRow.Key = "TableSelectRow"
        Me.umTableSelectRow.Name = "umTableSelectRow"
        Me.umTableSelectRow.Text = "&Row"
        '
        'umTableSelectCell
        '
        Me.umTableSelectCell.Key = "TableSelectCell"
        Me.umTableSelectCell.Name = "umTableSelectCell"
        Me.umTableSelectCell.Text = "&Cell"
        '
        'umTableGridLines
        '
        Me.umTableGridLines.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.umTableGridLines.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckBox
        Me.umTableGridLines.Key = "TableGridLines"
        Me.umTableGridLines.Name = "umTableGridLines"
        Me.umTableGridLines.Text = "&Grid Lines"
        '
        'umTableProperties
        '
        Me.umTableProperties.Key = "TableProperties"
        Me.umTableProperties.Name = "umTableProperties"
        Me.umTableProperties.Text = "&Properties..."
        '
        'umToolsThesuarusCheck
        '
        Me.umToolsThesuarusCheck.Key = "ToolsThesuarusCheck"
        Me.umToolsThesuarusCheck.Name = "umToolsThesuarusCheck"
        Me.umToolsThesuarusCheck.Text = "&Thesaurus..."
        '
        'umTextFormatContextMenu
        '
        Me.umTextFormatContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatCharacter2, Me.umFormatParagraph2, Me.Separator25, Me.umFormatListStyleMenu2, Me.Separator26, Me.umFormatTextColor2, Me.umFormatTextHighlightColor2})
        Me.umTextFormatContextMenu.Key = "TextFormatContextMenu"
        Me.umTextFormatContextMenu.Name = "umTextFormatContextMenu"
        Me.umTextFormatContextMenu.Text = "Format"
        '
        'umFormatCharacter2
        '
        Me.umFormatCharacter2.Key = "FormatCharacter"
        Me.umFormatCharacter2.Name = "umFormatCharacter2"
        '
        'umFormatParagraph2
        '
        Me.umFormatParagraph2.Key = "FormatParagraph"
        Me.umFormatParagraph2.Name = "umFormatParagraph2"
        '
        'Separator25
        '
        Me.Separator25.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator25.Key = "Separator"
        Me.Separator25.Name = "Separator25"
        '
        'umFormatListStyleMenu2
        '
        Me.umFormatListStyleMenu2.Key = "FormatListStyleMenu"
        Me.umFormatListStyleMenu2.Name = "umFormatListStyleMenu2"
        '
        'Separator26
        '
        Me.Separator26.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator26.Key = "Separator"
        Me.Separator26.Name = "Separator26"
        '
        'umFormatTextColor2
        '
        Me.umFormatTextColor2.Key = "FormatTextColor"
        Me.umFormatTextColor2.Name = "umFormatTextColor2"
        '
        'umFormatTextHighlightColor2
        '
        Me.umFormatTextHighlightColor2.Key = "FormatTextHighlightColor"
        Me.umFormatTextHighlightColor2.Name = "umFormatTextHighlightColor2"
        '
        'umPageSize
        '
        Me.umPageSize.CommandType = Janus.Windows.UI.CommandBars.CommandType.Control
        Me.umPageSize.Control = Me.uxPageWidth
        Me.umPageSize.ControlWidth = 50
        Me.umPageSize.IsEditableControl = Janus.Windows.UI.InheritableBoolean.[True]
        Me.umPageSize.Key = "PageSize"
        Me.umPageSize.Name = "umPageSize"
        Me.umPageSize.Text = "Page Size"
        '
        'PageSizeLabel
        '
        Me.PageSizeLabel.CommandType = Janus.Windows.UI.CommandBars.CommandType.Static
        Me.PageSizeLabel.Key = "PageSizeLabel"
        Me.PageSizeLabel.Name = "PageSizeLabel"
        Me.PageSizeLabel.Text = "Page Width:"
        '
        'umcText
        '
        Me.umcText.CommandManager = Me.ucFormCommandManager
        Me.umcText.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTextFormatContextMenu1, Me.Separator36, Me.umEditUndo3, Me.umEditRedo3, Me.Separator37, Me.umEditCut3, Me.umEditCopy3, Me.umEditPaste3, Me.umEditDelete2, Me.Separator38, Me.umEditSelectAll2})
        Me.umcText.Key = "Text Context Menu"
        '
        'umTextFormatContextMenu1
        '
        Me.umTextFormatContextMenu1.Key = "TextFormatContextMenu"
        Me.umTextFormatContextMenu1.Name = "umTextFormatContextMenu1"
        '
        'Separator36
        '
        Me.Separator36.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator36.Key = "Separator"
        Me.Separator36.Name = "Separator36"
        '
        'umEditUndo3
        '
        Me.umEditUndo3.Key = "EditUndo"
        Me.umEditUndo3.Name = "umEditUndo3"
        '
        'umEditRedo3
        '
        Me.umEditRedo3.Key = "EditRedo"
        Me.umEditRedo3.Name = "umEditRedo3"
        '
        'Separator37
        '
        Me.Separator37.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator37.Key = "Separator"
        Me.Separator37.Name = "Separator37"
        '
        'umEditCut3
        '
        Me.umEditCut3.Key = "EditCut"
        Me.umEditCut3.Name = "umEditCut3"
        '
        'umEditCopy3
        '
        Me.umEditCopy3.Key = "EditCopy"
        Me.umEditCopy3.Name = "umEditCopy3"
        '
        'umEditPaste3
        '
        Me.umEditPaste3.Key = "EditPaste"
        Me.umEditPaste3.Name = "umEditPaste3"
        '
        'umEditDelete2
        '
        Me.umEditDelete2.Key = "EditDelete"
        Me.umEditDelete2.Name = "umEditDelete2"
        '
        'Separator38
        '
        Me.Separator38.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator38.Key = "Separator"
        Me.Separator38.Name = "Separator38"
        '
        'umEditSelectAll2
        '
        Me.umEditSelectAll2.Key = "EditSelectAll"
        Me.umEditSelectAll2.Name = "umEditSelectAll2"
        '
        'umcImage
        '
        Me.umcImage.CommandManager = Me.ucFormCommandManager
        Me.umcImage.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditUndo4, Me.umEditRedo4, Me.Separator39, Me.umEditCut4, Me.umEditCopy4, Me.umEditPaste4, Me.umEditDelete3, Me.Separator40, Me.umEditSelectAll3, Me.Separator41, Me.umFormatImage2})
        Me.umcImage.Key = "Image Context Menu"
        '
        'umEditUndo4
        '
        Me.umEditUndo4.Key = "EditUndo"
        Me.umEditUndo4.Name = "umEditUndo4"
        '
        'umEditRedo4
        '
        Me.umEditRedo4.Key = "EditRedo"
        Me.umEditRedo4.Name = "umEditRedo4"
        '
        'Separator39
        '
        Me.Separator39.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator39.Key = "Separator"
        Me.Separator39.Name = "Separator39"
        '
        'umEditCut4
        '
        Me.umEditCut4.Key = "EditCut"
        Me.umEditCut4.Name = "umEditCut4"
        '
        'umEditCopy4
        '
        Me.umEditCopy4.Key = "EditCopy"
        Me.umEditCopy4.Name = "umEditCopy4"
        '
        'umEditPaste4
        '
        Me.umEditPaste4.Key = "EditPaste"
        Me.umEditPaste4.Name = "umEditPaste4"
        '
        'umEditDelete3
        '
        Me.umEditDelete3.Key = "EditDelete"
        Me.umEditDelete3.Name = "umEditDelete3"
        '
        'Separator40
        '
        Me.Separator40.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator40.Key = "Separator"
        Me.Separator40.Name = "Separator40"
        '
        'umEditSelectAll3
        '
        Me.umEditSelectAll3.Key = "EditSelectAll"
        Me.umEditSelectAll3.Name = "umEditSelectAll3"
        '
        'Separator41
        '
        Me.Separator41.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator41.Key = "Separator"
        Me.Separator41.Name = "Separator41"
        '
        'umFormatImage2
        '
        Me.umFormatImage2.Key = "FormatImage"
        Me.umFormatImage2.Name = "umFormatImage2"
        '
        'umcTextFrame
        '
        Me.umcTextFrame.CommandManager = Me.ucFormCommandManager
        Me.umcTextFrame.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditUndo5, Me.umEditRedo5, Me.Separator42, Me.umEditCut5, Me.umEditCopy5, Me.umEditPaste5, Me.umEditDelete4, Me.Separator43, Me.umEditSelectAll4})
        Me.umcTextFrame.Key = "Text Frame Context Menu"
        '
        'umEditUndo5
        '
        Me.umEditUndo5.Key = "EditUndo"
        Me.umEditUndo5.Name = "umEditUndo5"
        '
        'umEditRedo5
        '
        Me.umEditRedo5.Key = "EditRedo"
        Me.umEditRedo5.Name = "umEditRedo5"
        '
        'Separator42
        '
        Me.Separator42.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator42.Key = "Separator"
        Me.Separator42.Name = "Separator42"
        '
        'umEditCut5
        '
        Me.umEditCut5.Key = "EditCut"
        Me.umEditCut5.Name = "umEditCut5"
        '
        'umEditCopy5
        '
        Me.umEditCopy5.Key = "EditCopy"
        Me.umEditCopy5.Name = "umEditCopy5"
        '
        'umEditPaste5
        '
        Me.umEditPaste5.Key = "EditPaste"
        Me.umEditPaste5.Name = "umEditPaste5"
        '
        'umEditDelete4
        '
        Me.umEditDelete4.Key = "EditDelete"
        Me.umEditDelete4.Name = "umEditDelete4"
        '
        'Separator43
        '
        Me.Separator43.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator43.Key = "Separator"
        Me.Separator43.Name = "Separator43"
        '
        'umEditSelectAll4
        '
        Me.umEditSelectAll4.Key = "EditSelectAll"
        Me.umEditSelectAll4.Name = "umEditSelectAll4"
        '
        'umcTable
        '
        Me.umcTable.CommandManager = Me.ucFormCommandManager
        Me.umcTable.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditUndo6, Me.umEditRedo6, Me.Separator44, Me.umEditCut6, Me.umEditCopy6, Me.umEditPaste6, Me.Separator45, Me.umEditSelectAll5, Me.Separator46, Me.umTableSelectMenu2, Me.umTableDeleteMenu2, Me.Separator47, Me.umTableProperties2})
        Me.umcTable.Key = "Table Context Menu"
        '
        'umEditUndo6
        '
        Me.umEditUndo6.Key = "EditUndo"
        Me.umEditUndo6.Name = "umEditUndo6"
        '
        'umEditRedo6
        '
        Me.umEditRedo6.Key = "EditRedo"
        Me.umEditRedo6.Name = "umEditRedo6"
        '
        'Separator44
        '
        Me.Separator44.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator44.Key = "Separator"
        Me.Separator44.Name = "Separator44"
        '
        'umEditCut6
        '
        Me.umEditCut6.Key = "EditCut"
        Me.umEditCut6.Name = "umEditCut6"
        '
        'umEditCopy6
        '
        Me.umEditCopy6.Key = "EditCopy"
        Me.umEditCopy6.Name = "umEditCopy6"
        '
        'umEditPaste6
        '
        Me.umEditPaste6.Key = "EditPaste"
        Me.umEditPaste6.Name = "umEditPaste6"
        '
        'Separator45
        '
        Me.Separator45.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator45.Key = "Separator"
        Me.Separator45.Name = "Separator45"
        '
        'umEditSelectAll5
        '
        Me.umEditSelectAll5.Key = "EditSelectAll"
        Me.umEditSelectAll5.Name = "umEditSelectAll5"
        '
        'Separator46
        '
        Me.Separator46.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator46.Key = "Separator"
        Me.Separator46.Name = "Separator46"
        '
        'umTableSelectMenu2
        '
        Me.umTableSelectMenu2.Key = "TableSelectMenu"
        Me.umTableSelectMenu2.Name = "umTableSelectMenu2"
        '
        'umTableDeleteMenu2
        '
        Me.umTableDeleteMenu2.Key = "TableDeleteMenu"
        Me.umTableDeleteMenu2.Name = "umTableDeleteMenu2"
        '
        'Separator47
        '
        Me.Separator47.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator47.Key = "Separator"
        Me.Separator47.Name = "Separator47"
        '
        'umTableProperties2
        '
        Me.umTableProperties2.Key = "TableProperties"
        Me.umTableProperties2.Name = "umTableProperties2"
        '
        'ucSmallImageList
        '
        Me.ucSmallImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ucSmallImageList.ImageStream = CType(resources.GetObject("ucSmallImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ucSmallImageList.TransparentColor = System.Drawing.Color.Magenta
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 652)
        Me.LeftRebar1.TabIndex = 16
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.ucFormCommandManager
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(884, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 652)
        Me.RightRebar1.TabIndex = 17
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.umMainToolbar, Me.umMainMenu})
        Me.TopRebar1.CommandManager = Me.ucFormCommandManager
        Me.TopRebar1.Controls.Add(Me.umMainMenu)
        Me.TopRebar1.Controls.Add(Me.umMainToolbar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(884, 50)
        Me.TopRebar1.TabIndex = 14
        '
        'TopRebar27
        '
        Me.TopRebar27.CommandManager = Me.ucFormCommandManager
        Me.TopRebar27.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar27.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar27.Name = "TopRebar27"
        Me.TopRebar27.TabIndex = 0
        '
        'LeftRebar27
        '
        Me.LeftRebar27.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar27.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar27.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar27.Name = "LeftRebar27"
        Me.LeftRebar27.TabIndex = 0
        '
        'RightRebar27
        '
        Me.RightRebar27.CommandManager = Me.ucFormCommandManager
        Me.RightRebar27.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar27.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar27.Name = "RightRebar27"
        Me.RightRebar27.TabIndex = 0
        '
        'TopRebar26
        '
        Me.TopRebar26.CommandManager = Me.ucFormCommandManager
        Me.TopRebar26.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar26.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar26.Name = "TopRebar26"
        Me.TopRebar26.TabIndex = 0
        '
        'LeftRebar26
        '
        Me.LeftRebar26.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar26.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar26.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar26.Name = "LeftRebar26"
        Me.LeftRebar26.TabIndex = 0
        '
        'RightRebar26
        '
        Me.RightRebar26.CommandManager = Me.ucFormCommandManager
        Me.RightRebar26.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar26.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar26.Name = "RightRebar26"
        Me.RightRebar26.TabIndex = 0
        '
        'TopRebar25
        '
        Me.TopRebar25.CommandManager = Me.ucFormCommandManager
        Me.TopRebar25.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar25.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar25.Name = "TopRebar25"
        Me.TopRebar25.TabIndex = 0
        '
        'LeftRebar25
        '
        Me.LeftRebar25.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar25.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar25.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar25.Name = "LeftRebar25"
        Me.LeftRebar25.TabIndex = 0
        '
        'RightRebar25
        '
        Me.RightRebar25.CommandManager = Me.ucFormCommandManager
        Me.RightRebar25.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar25.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar25.Name = "RightRebar25"
        Me.RightRebar25.TabIndex = 0
        '
        'TopRebar24
        '
        Me.TopRebar24.CommandManager = Me.ucFormCommandManager
        Me.TopRebar24.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar24.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar24.Name = "TopRebar24"
        Me.TopRebar24.TabIndex = 0
        '
        'LeftRebar24
        '
        Me.LeftRebar24.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar24.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar24.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar24.Name = "LeftRebar24"
        Me.LeftRebar24.TabIndex = 0
        '
        'RightRebar24
        '
        Me.RightRebar24.CommandManager = Me.ucFormCommandManager
        Me.RightRebar24.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar24.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar24.Name = "RightRebar24"
        Me.RightRebar24.TabIndex = 0
        '
        'TopRebar23
        '
        Me.TopRebar23.CommandManager = Me.ucFormCommandManager
        Me.TopRebar23.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar23.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar23.Name = "TopRebar23"
        Me.TopRebar23.TabIndex = 0
        '
        'LeftRebar23
        '
        Me.LeftRebar23.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar23.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar23.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar23.Name = "LeftRebar23"
        Me.LeftRebar23.TabIndex = 0
        '
        'RightRebar23
        '
        Me.RightRebar23.CommandManager = Me.ucFormCommandManager
        Me.RightRebar23.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar23.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar23.Name = "RightRebar23"
        Me.RightRebar23.TabIndex = 0
        '
        'TopRebar22
        '
        Me.TopRebar22.CommandManager = Me.ucFormCommandManager
        Me.TopRebar22.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar22.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar22.Name = "TopRebar22"
        Me.TopRebar22.TabIndex = 0
        '
        'LeftRebar22
        '
        Me.LeftRebar22.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar22.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar22.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar22.Name = "LeftRebar22"
        Me.LeftRebar22.TabIndex = 0
        '
        'RightRebar22
        '
        Me.RightRebar22.CommandManager = Me.ucFormCommandManager
        Me.RightRebar22.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar22.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar22.Name = "RightRebar22"
        Me.RightRebar22.TabIndex = 0
        '
        'TopRebar21
        '
        Me.TopRebar21.CommandManager = Me.ucFormCommandManager
        Me.TopRebar21.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar21.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar21.Name = "TopRebar21"
        Me.TopRebar21.TabIndex = 0
        '
        'LeftRebar21
        '
        Me.LeftRebar21.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar21.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar21.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar21.Name = "LeftRebar21"
        Me.LeftRebar21.TabIndex = 0
        '
        'RightRebar21
        '
        Me.RightRebar21.CommandManager = Me.ucFormCommandManager
        Me.RightRebar21.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar21.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar21.Name = "RightRebar21"
        Me.RightRebar21.TabIndex = 0
        '
        'TopRebar20
        '
        Me.TopRebar20.CommandManager = Me.ucFormCommandManager
        Me.TopRebar20.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar20.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar20.Name = "TopRebar20"
        Me.TopRebar20.TabIndex = 0
        '
        'LeftRebar20
        '
        Me.LeftRebar20.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar20.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar20.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar20.Name = "LeftRebar20"
        Me.LeftRebar20.TabIndex = 0
        '
        'RightRebar20
        '
        Me.RightRebar20.CommandManager = Me.ucFormCommandManager
        Me.RightRebar20.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar20.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar20.Name = "RightRebar20"
        Me.RightRebar20.TabIndex = 0
        '
        'TopRebar19
        '
        Me.TopRebar19.CommandManager = Me.ucFormCommandManager
        Me.TopRebar19.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar19.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar19.Name = "TopRebar19"
        Me.TopRebar19.TabIndex = 0
        '
        'LeftRebar19
        '
        Me.LeftRebar19.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar19.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar19.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar19.Name = "LeftRebar19"
        Me.LeftRebar19.TabIndex = 0
        '
        'RightRebar19
        '
        Me.RightRebar19.CommandManager = Me.ucFormCommandManager
        Me.RightRebar19.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar19.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar19.Name = "RightRebar19"
        Me.RightRebar19.TabIndex = 0
        '
        'TopRebar18
        '
        Me.TopRebar18.CommandManager = Me.ucFormCommandManager
        Me.TopRebar18.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar18.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar18.Name = "TopRebar18"
        Me.TopRebar18.TabIndex = 0
        '
        'LeftRebar18
        '
        Me.LeftRebar18.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar18.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar18.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar18.Name = "LeftRebar18"
        Me.LeftRebar18.TabIndex = 0
        '
        'RightRebar18
        '
        Me.RightRebar18.CommandManager = Me.ucFormCommandManager
        Me.RightRebar18.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar18.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar18.Name = "RightRebar18"
        Me.RightRebar18.TabIndex = 0
        '
        'TopRebar17
        '
        Me.TopRebar17.CommandManager = Me.ucFormCommandManager
        Me.TopRebar17.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar17.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar17.Name = "TopRebar17"
        Me.TopRebar17.TabIndex = 0
        '
        'LeftRebar17
        '
        Me.LeftRebar17.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar17.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar17.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar17.Name = "LeftRebar17"
        Me.LeftRebar17.TabIndex = 0
        '
        'RightRebar17
        '
        Me.RightRebar17.CommandManager = Me.ucFormCommandManager
        Me.RightRebar17.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar17.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar17.Name = "RightRebar17"
        Me.RightRebar17.TabIndex = 0
        '
        'TopRebar16
        '
        Me.TopRebar16.CommandManager = Me.ucFormCommandManager
        Me.TopRebar16.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar16.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar16.Name = "TopRebar16"
        Me.TopRebar16.TabIndex = 0
        '
        'LeftRebar16
        '
        Me.LeftRebar16.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar16.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar16.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar16.Name = "LeftRebar16"
        Me.LeftRebar16.TabIndex = 0
        '
        'RightRebar16
        '
        Me.RightRebar16.CommandManager = Me.ucFormCommandManager
        Me.RightRebar16.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar16.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar16.Name = "RightRebar16"
        Me.RightRebar16.TabIndex = 0
        '
        'TopRebar15
        '
        Me.TopRebar15.CommandManager = Me.ucFormCommandManager
        Me.TopRebar15.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar15.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar15.Name = "TopRebar15"
        Me.TopRebar15.TabIndex = 0
        '
        'LeftRebar15
        '
        Me.LeftRebar15.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar15.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar15.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar15.Name = "LeftRebar15"
        Me.LeftRebar15.TabIndex = 0
        '
        'RightRebar15
        '
        Me.RightRebar15.CommandManager = Me.ucFormCommandManager
        Me.RightRebar15.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar15.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar15.Name = "RightRebar15"
        Me.RightRebar15.TabIndex = 0
        '
        'TopRebar14
        '
        Me.TopRebar14.CommandManager = Me.ucFormCommandManager
        Me.TopRebar14.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar14.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar14.Name = "TopRebar14"
        Me.TopRebar14.TabIndex = 0
        '
        'LeftRebar14
        '
        Me.LeftRebar14.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar14.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar14.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar14.Name = "LeftRebar14"
        Me.LeftRebar14.TabIndex = 0
        '
        'RightRebar14
        '
        Me.RightRebar14.CommandManager = Me.ucFormCommandManager
        Me.RightRebar14.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar14.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar14.Name = "RightRebar14"
        Me.RightRebar14.TabIndex = 0
        '
        'TopRebar13
        '
        Me.TopRebar13.CommandManager = Me.ucFormCommandManager
        Me.TopRebar13.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar13.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar13.Name = "TopRebar13"
        Me.TopRebar13.TabIndex = 0
        '
        'LeftRebar13
        '
        Me.LeftRebar13.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar13.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar13.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar13.Name = "LeftRebar13"
        Me.LeftRebar13.TabIndex = 0
        '
        'RightRebar13
        '
        Me.RightRebar13.CommandManager = Me.ucFormCommandManager
        Me.RightRebar13.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar13.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar13.Name = "RightRebar13"
        Me.RightRebar13.TabIndex = 0
        '
        'TopRebar12
        '
        Me.TopRebar12.CommandManager = Me.ucFormCommandManager
        Me.TopRebar12.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar12.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar12.Name = "TopRebar12"
        Me.TopRebar12.TabIndex = 0
        '
        'LeftRebar12
        '
        Me.LeftRebar12.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar12.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar12.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar12.Name = "LeftRebar12"
        Me.LeftRebar12.TabIndex = 0
        '
        'RightRebar12
        '
        Me.RightRebar12.CommandManager = Me.ucFormCommandManager
        Me.RightRebar12.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar12.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar12.Name = "RightRebar12"
        Me.RightRebar12.TabIndex = 0
        '
        'TopRebar11
        '
        Me.TopRebar11.CommandManager = Me.ucFormCommandManager
        Me.TopRebar11.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar11.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar11.Name = "TopRebar11"
        Me.TopRebar11.TabIndex = 0
        '
        'LeftRebar11
        '
        Me.LeftRebar11.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar11.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar11.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar11.Name = "LeftRebar11"
        Me.LeftRebar11.TabIndex = 0
        '
        'RightRebar11
        '
        Me.RightRebar11.CommandManager = Me.ucFormCommandManager
        Me.RightRebar11.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar11.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar11.Name = "RightRebar11"
        Me.RightRebar11.TabIndex = 0
        '
        'TopRebar10
        '
        Me.TopRebar10.CommandManager = Me.ucFormCommandManager
        Me.TopRebar10.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar10.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar10.Name = "TopRebar10"
        Me.TopRebar10.TabIndex = 0
        '
        'LeftRebar10
        '
        Me.LeftRebar10.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar10.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar10.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar10.Name = "LeftRebar10"
        Me.LeftRebar10.TabIndex = 0
        '
        'RightRebar10
        '
        Me.RightRebar10.CommandManager = Me.ucFormCommandManager
        Me.RightRebar10.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar10.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar10.Name = "RightRebar10"
        Me.RightRebar10.TabIndex = 0
        '
        'TopRebar9
        '
        Me.TopRebar9.CommandManager = Me.ucFormCommandManager
        Me.TopRebar9.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar9.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar9.Name = "TopRebar9"
        Me.TopRebar9.TabIndex = 0
        '
        'LeftRebar9
        '
        Me.LeftRebar9.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar9.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar9.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar9.Name = "LeftRebar9"
        Me.LeftRebar9.TabIndex = 0
        '
        'RightRebar9
        '
        Me.RightRebar9.CommandManager = Me.ucFormCommandManager
        Me.RightRebar9.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar9.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar9.Name = "RightRebar9"
        Me.RightRebar9.TabIndex = 0
        '
        'TopRebar8
        '
        Me.TopRebar8.CommandManager = Me.ucFormCommandManager
        Me.TopRebar8.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar8.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar8.Name = "TopRebar8"
        Me.TopRebar8.TabIndex = 0
        '
        'LeftRebar8
        '
        Me.LeftRebar8.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar8.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar8.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar8.Name = "LeftRebar8"
        Me.LeftRebar8.TabIndex = 0
        '
        'RightRebar8
        '
        Me.RightRebar8.CommandManager = Me.ucFormCommandManager
        Me.RightRebar8.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar8.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar8.Name = "RightRebar8"
        Me.RightRebar8.TabIndex = 0
        '
        'TopRebar7
        '
        Me.TopRebar7.CommandManager = Me.ucFormCommandManager
        Me.TopRebar7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar7.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar7.Name = "TopRebar7"
        Me.TopRebar7.TabIndex = 0
        '
        'LeftRebar7
        '
        Me.LeftRebar7.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar7.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar7.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar7.Name = "LeftRebar7"
        Me.LeftRebar7.TabIndex = 0
        '
        'RightRebar7
        '
        Me.RightRebar7.CommandManager = Me.ucFormCommandManager
        Me.RightRebar7.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar7.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar7.Name = "RightRebar7"
        Me.RightRebar7.TabIndex = 0
        '
        'TopRebar6
        '
        Me.TopRebar6.CommandManager = Me.ucFormCommandManager
        Me.TopRebar6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar6.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar6.Name = "TopRebar6"
        Me.TopRebar6.TabIndex = 0
        '
        'LeftRebar6
        '
        Me.LeftRebar6.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar6.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar6.Name = "LeftRebar6"
        Me.LeftRebar6.TabIndex = 0
        '
        'RightRebar6
        '
        Me.RightRebar6.CommandManager = Me.ucFormCommandManager
        Me.RightRebar6.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar6.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar6.Name = "RightRebar6"
        Me.RightRebar6.TabIndex = 0
        '
        'TopRebar5
        '
        Me.TopRebar5.CommandManager = Me.ucFormCommandManager
        Me.TopRebar5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar5.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar5.Name = "TopRebar5"
        Me.TopRebar5.TabIndex = 0
        '
        'LeftRebar5
        '
        Me.LeftRebar5.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar5.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar5.Name = "LeftRebar5"
        Me.LeftRebar5.TabIndex = 0
        '
        'RightRebar5
        '
        Me.RightRebar5.CommandManager = Me.ucFormCommandManager
        Me.RightRebar5.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar5.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar5.Name = "RightRebar5"
        Me.RightRebar5.TabIndex = 0
        '
        'TopRebar4
        '
        Me.TopRebar4.CommandManager = Me.ucFormCommandManager
        Me.TopRebar4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar4.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar4.Name = "TopRebar4"
        Me.TopRebar4.TabIndex = 0
        '
        'LeftRebar4
        '
        Me.LeftRebar4.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar4.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar4.Name = "LeftRebar4"
        Me.LeftRebar4.TabIndex = 0
        '
        'RightRebar4
        '
        Me.RightRebar4.CommandManager = Me.ucFormCommandManager
        Me.RightRebar4.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar4.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar4.Name = "RightRebar4"
        Me.RightRebar4.TabIndex = 0
        '
        'TopRebar3
        '
        Me.TopRebar3.CommandManager = Me.ucFormCommandManager
        Me.TopRebar3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar3.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar3.Name = "TopRebar3"
        Me.TopRebar3.TabIndex = 0
        '
        'LeftRebar3
        '
        Me.LeftRebar3.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar3.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar3.Name = "LeftRebar3"
        Me.LeftRebar3.TabIndex = 0
        '
        'RightRebar3
        '
        Me.RightRebar3.CommandManager = Me.ucFormCommandManager
        Me.RightRebar3.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar3.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar3.Name = "RightRebar3"
        Me.RightRebar3.TabIndex = 0
        '
        'TopRebar2
        '
        Me.TopRebar2.CommandManager = Me.ucFormCommandManager
        Me.TopRebar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar2.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar2.Name = "TopRebar2"
        Me.TopRebar2.TabIndex = 0
        '
        'LeftRebar2
        '
        Me.LeftRebar2.CommandManager = Me.ucFormCommandManager
        Me.LeftRebar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar2.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar2.Name = "LeftRebar2"
        Me.LeftRebar2.TabIndex = 0
        '
        'RightRebar2
        '
        Me.RightRebar2.CommandManager = Me.ucFormCommandManager
        Me.RightRebar2.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar2.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar2.Name = "RightRebar2"
        Me.RightRebar2.TabIndex = 0
        '
        'umInsertAutoTextMenu2
        '
        Me.umInsertAutoTextMenu2.Key = "InsertAutoTextMenu"
        Me.umInsertAutoTextMenu2.Name = "umInsertAutoTextMenu2"
        Me.umInsertAutoTextMenu2.Text = "Insert Auto Text"
        '
        'Separator32
        '
        Me.Separator32.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator32.Key = "Separator"
        Me.Separator32.Name = "Separator32"
        '
        'umInsertAutoTextAuto32
        '
        Me.umInsertAutoTextAuto32.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umInsertAutoTextAuto32.ImageIndex = 11
        Me.umInsertAutoTextAuto32.Key = "InsertAutoTextAuto3"
        Me.umInsertAutoTextAuto32.Name = "umInsertAutoTextAuto32"
        '
        'umInsertAutoTextAuto71
        '
        Me.umInsertAutoTextAuto71.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umInsertAutoTextAuto71.Key = "InsertAutoTextAuto7"
        Me.umInsertAutoTextAuto71.Name = "umInsertAutoTextAuto71"
        '
        'Separator33
        '
        Me.Separator33.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator33.Key = "Separator"
        Me.Separator33.Name = "Separator33"
        '
        'umInsertAutoTextAuto81
        '
        Me.umInsertAutoTextAuto81.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umInsertAutoTextAuto81.Key = "InsertAutoTextAuto8"
        Me.umInsertAutoTextAuto81.Name = "umInsertAutoTextAuto81"
        '
        'umInsertAutoTextAuto91
        '
        Me.umInsertAutoTextAuto91.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.umInsertAutoTextAuto91.Key = "InsertAutoTextAuto9"
        Me.umInsertAutoTextAuto91.Name = "umInsertAutoTextAuto91"
        '
        'Separator34
        '
        Me.Separator34.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator34.Key = "Separator"
        Me.Separator34.Name = "Separator34"
        '
        'Separator35
        '
        Me.Separator35.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator35.Key = "Separator"
        Me.Separator35.Name = "Separator35"
        '
        'ucFormPanelManager
        '
        Me.ucFormPanelManager.AllowPanelDrag = False
        Me.ucFormPanelManager.AllowPanelDrop = False
        Me.ucFormPanelManager.ContainerControl = Me
        Me.ucFormPanelManager.DefaultPanelSettings.CloseButtonVisible = False
        Me.ucFormPanelManager.DefaultPanelSettings.UseActiveCaptionStyle = False
        Me.ucFormPanelManager.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        Me.uxFieldsPanel.Id = New System.Guid("e6fb23bb-57f1-465d-aad6-de1eff99a48a")
        Me.ucFormPanelManager.Panels.Add(Me.uxFieldsPanel)
        Me.uxSectionPanel.Id = New System.Guid("07a9e234-81f4-488f-a884-7593bbcb5886")
        Me.ucFormPanelManager.Panels.Add(Me.uxSectionPanel)
        Me.ucFormPanelManager.BeginPanelInfo()
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("e6fb23bb-57f1-465d-aad6-de1eff99a48a"), Janus.Windows.UI.Dock.PanelDockStyle.Right, New System.Drawing.Size(223, 568), True)
        Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("07a9e234-81f4-488f-a884-7593bbcb5886"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(655, 568), True)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("e6fb23bb-57f1-465d-aad6-de1eff99a48a"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("07a9e234-81f4-488f-a884-7593bbcb5886"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.ucFormPanelManager.EndPanelInfo()
        '
        'uxTXButtonbar
        '
        Me.uxTXButtonbar.BackColor = System.Drawing.SystemColors.Control
        Me.uxTXButtonbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxTXButtonbar.Location = New System.Drawing.Point(0, 50)
        Me.uxTXButtonbar.Name = "uxTXButtonbar"
        Me.uxTXButtonbar.Size = New System.Drawing.Size(884, 28)
        Me.uxTXButtonbar.TabIndex = 19
        '
        'SectionEditorControl
        '
        Me.Controls.Add(Me.uxSectionPanel)
        Me.Controls.Add(Me.uxFieldsPanel)
        Me.Controls.Add(Me.uxTXButtonbar)
        Me.Controls.Add(Me.TopRebar1)
        Me.Controls.Add(Me.LeftRebar1)
        Me.Controls.Add(Me.RightRebar1)
        Me.Controls.Add(Me.BottomRebar1)
        Me.Name = "SectionEditorControl"
        Me.Size = New System.Drawing.Size(884, 652)
        CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSectionPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSectionPanel.ResumeLayout(False)
        Me.uxSectionPanelContainer.ResumeLayout(False)
        CType(Me.uxFieldsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFieldsPanel.ResumeLayout(False)
        Me.uxFieldsPanelContainer.ResumeLayout(False)
        CType(Me.uxTIFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTIFieldDialogResult.ResumeLayout(False)
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucFormCommandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umMainMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umMainToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.umMainToolbar.ResumeLayout(False)
        CType(Me.umcText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umcImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umcTextFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.umcTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.TopRebar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
