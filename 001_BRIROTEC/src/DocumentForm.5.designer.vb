Partial Friend Class DocumentForm
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim uxTIDatabaseGroup As Janus.Windows.ExplorerBar.ExplorerBarGroup
    Dim uxTIPreviewGroup As Janus.Windows.ExplorerBar.ExplorerBarGroup
    Dim uxTISectionsGroup As Janus.Windows.ExplorerBar.ExplorerBarGroup
    Dim uxTIFieldsGroup As Janus.Windows.ExplorerBar.ExplorerBarGroup
    Dim uxTIInvoiceLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim uxTIContactLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim uxTIProjectLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim uxTISectionsLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim uxTIFieldsLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DocumentForm))
    uxTIDatabaseGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
    uxTIPreviewGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
    uxTISectionsGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
    uxTIFieldsGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
    Me.uxTIDatabaseContainer = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Me.uxTIDatabase = New Janus.Windows.EditControls.UIComboBox
    Me.ucDatabaseDataset = New BRIROTEC.DatabaseDataset
    Me.uxTIPreviewContainer = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Me.uxTIInvoiceGroup = New Janus.Windows.EditControls.UIGroupBox
    Me.uxTIInvoice = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Me.uxTIFilterInvoices = New System.Windows.Forms.CheckBox
    Me.uxTIPreviewDialogResult = New System.Windows.Forms.Panel
    Me.uxTIShowData = New System.Windows.Forms.Button
    Me.uxTIContactsGroup = New Janus.Windows.EditControls.UIGroupBox
    Me.uxTIContact = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Me.uxTIFilterContacts = New System.Windows.Forms.CheckBox
    Me.uxTIProjectsGroup = New Janus.Windows.EditControls.UIGroupBox
    Me.uxTIProject = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Me.uxTISectionsContainer = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Me.uxTISections = New Janus.Windows.GridEX.GridEX
    Me.uxTISectionDialogResult = New System.Windows.Forms.Panel
    Me.uxTINewSection = New System.Windows.Forms.Button
    Me.uxTIFieldsContainer = New Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Me.uxTIFields = New Janus.Windows.GridEX.GridEX
    Me.uxTIFieldDialogResult = New System.Windows.Forms.Panel
    Me.uxTINewField = New System.Windows.Forms.Button
    Me.uxTIShowFieldNames = New System.Windows.Forms.CheckBox
    Me.uxTXButtonbar = New TXTextControl.ButtonBar
    Me.ucFormCommandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
    Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
    Me.umMainMenu = New Janus.Windows.UI.CommandBars.UICommandBar
    Me.umFileMenu1 = New Janus.Windows.UI.CommandBars.UICommand("File Menu")
    Me.umEditMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Edit Menu")
    Me.umViewMenu1 = New Janus.Windows.UI.CommandBars.UICommand("View Menu")
    Me.umInsertMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Insert Menu")
    Me.umFormatMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Format Menu")
    Me.umToolsMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Tools Menu")
    Me.umTableMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Table Menu")
    Me.umDatabaseMenu1 = New Janus.Windows.UI.CommandBars.UICommand("Database Menu")
    Me.umMainToolbar = New Janus.Windows.UI.CommandBars.UICommandBar
    Me.umFileNewDocument2 = New Janus.Windows.UI.CommandBars.UICommand("FileNewDocument")
    Me.umFileOpenDocument2 = New Janus.Windows.UI.CommandBars.UICommand("FileOpenDocument")
    Me.umFileSave2 = New Janus.Windows.UI.CommandBars.UICommand("FileSave")
    Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFilePrintPreview2 = New Janus.Windows.UI.CommandBars.UICommand("FilePrintPreview")
    Me.umFilePrint2 = New Janus.Windows.UI.CommandBars.UICommand("FilePrint")
    Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umEditCut2 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
    Me.umEditCopy2 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
    Me.umEditPaste2 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
    Me.Separator14 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umEditUndo2 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
    Me.umEditRedo2 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
    Me.Separator15 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umEditFind2 = New Janus.Windows.UI.CommandBars.UICommand("EditFind")
    Me.Separator16 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umToolsSpellCheck2 = New Janus.Windows.UI.CommandBars.UICommand("ToolsSpellCheck")
    Me.umFormatToolbar = New Janus.Windows.UI.CommandBars.UICommandBar
    Me.umFormatToolbarItem1 = New Janus.Windows.UI.CommandBars.UICommand("Format Toolbar")
    Me.umHeaderFooterToolbar = New Janus.Windows.UI.CommandBars.UICommandBar
    Me.umInsertAutoTextMenu2 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
    Me.Separator29 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umInsertAutoTextAuto32 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto3")
    Me.umInsertAutoTextAuto71 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto7")
    Me.Separator30 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umInsertAutoTextAuto81 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto8")
    Me.umInsertAutoTextAuto91 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto9")
    Me.Separator31 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umHeaderFooterSwitch1 = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterSwitch")
    Me.umHeaderFooterPrevious1 = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterPrevious")
    Me.umHeaderFooterNext1 = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterNext")
    Me.Separator32 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umHeaderFooterClose1 = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterClose")
    Me.umFormatToolbarItem = New Janus.Windows.UI.CommandBars.UICommand("Format Toolbar")
    Me.umFileMenu = New Janus.Windows.UI.CommandBars.UICommand("File Menu")
    Me.umFileNewDocument1 = New Janus.Windows.UI.CommandBars.UICommand("FileNewDocument")
    Me.umFileNewTemplate1 = New Janus.Windows.UI.CommandBars.UICommand("FileNewTemplate")
    Me.umFileOpenDocument1 = New Janus.Windows.UI.CommandBars.UICommand("FileOpenDocument")
    Me.umFileOpenTemplate1 = New Janus.Windows.UI.CommandBars.UICommand("FileOpenTemplate")
    Me.umFileSave1 = New Janus.Windows.UI.CommandBars.UICommand("FileSave")
    Me.umFileSaveAs1 = New Janus.Windows.UI.CommandBars.UICommand("FileSaveAs")
    Me.umSaveDocAsTemplate1 = New Janus.Windows.UI.CommandBars.UICommand("SaveDocAsTemplate")
    Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFileExportPDF1 = New Janus.Windows.UI.CommandBars.UICommand("FileExportPDF")
    Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFilePrintPreview1 = New Janus.Windows.UI.CommandBars.UICommand("FilePrintPreview")
    Me.umFilePrint1 = New Janus.Windows.UI.CommandBars.UICommand("FilePrint")
    Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFilePageSetup1 = New Janus.Windows.UI.CommandBars.UICommand("FilePageSetup")
    Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFileClose1 = New Janus.Windows.UI.CommandBars.UICommand("FileClose")
    Me.umEditMenu = New Janus.Windows.UI.CommandBars.UICommand("Edit Menu")
    Me.umEditUndo1 = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
    Me.umEditRedo1 = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
    Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umEditCut1 = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
    Me.umEditCopy1 = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
    Me.umEditPaste1 = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
    Me.umEditDelete1 = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
    Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umEditSelectAll1 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
    Me.Separator9 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umEditFind1 = New Janus.Windows.UI.CommandBars.UICommand("EditFind")
    Me.umEditFindReplace1 = New Janus.Windows.UI.CommandBars.UICommand("EditFindReplace")
    Me.umViewMenu = New Janus.Windows.UI.CommandBars.UICommand("View Menu")
    Me.umViewNormalLayout1 = New Janus.Windows.UI.CommandBars.UICommand("ViewNormalLayout")
    Me.umViewPageLayout1 = New Janus.Windows.UI.CommandBars.UICommand("ViewPageLayout")
    Me.Separator10 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umViewHeadersFooters1 = New Janus.Windows.UI.CommandBars.UICommand("ViewHeadersFooters")
    Me.Separator11 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umViewStatusbar1 = New Janus.Windows.UI.CommandBars.UICommand("ViewStatusbar")
    Me.umViewRulerbar1 = New Janus.Windows.UI.CommandBars.UICommand("ViewRulerbar")
    Me.Separator12 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umViewZoomMenu1 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoomMenu")
    Me.umInsertMenu = New Janus.Windows.UI.CommandBars.UICommand("Insert Menu")
    Me.umInsertFile1 = New Janus.Windows.UI.CommandBars.UICommand("InsertFile")
    Me.umInsertImage1 = New Janus.Windows.UI.CommandBars.UICommand("InsertImage")
    Me.umInsertField1 = New Janus.Windows.UI.CommandBars.UICommand("InsertField")
    Me.umInsertTextFrame1 = New Janus.Windows.UI.CommandBars.UICommand("InsertTextFrame")
    Me.Separator19 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umInsertPageBreak1 = New Janus.Windows.UI.CommandBars.UICommand("InsertPageBreak")
    Me.Separator20 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umInsertAutoTextMenu1 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
    Me.umFormatMenu = New Janus.Windows.UI.CommandBars.UICommand("Format Menu")
    Me.umFormatCharacter1 = New Janus.Windows.UI.CommandBars.UICommand("FormatCharacter")
    Me.umFormatParagraph1 = New Janus.Windows.UI.CommandBars.UICommand("FormatParagraph")
    Me.umFormatTabs1 = New Janus.Windows.UI.CommandBars.UICommand("FormatTabs")
    Me.Separator23 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatHeadersFooters1 = New Janus.Windows.UI.CommandBars.UICommand("FormatHeadersFooters")
    Me.Separator24 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatStyles1 = New Janus.Windows.UI.CommandBars.UICommand("FormatStyles")
    Me.umFormatImage1 = New Janus.Windows.UI.CommandBars.UICommand("FormatImage")
    Me.Separator25 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatListStyleMenu1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleMenu")
    Me.Separator26 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatTextColor1 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextColor")
    Me.umFormatTextHighlightColor1 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextHighlightColor")
    Me.umToolsMenu = New Janus.Windows.UI.CommandBars.UICommand("Tools Menu")
    Me.umToolsSpellCheck1 = New Janus.Windows.UI.CommandBars.UICommand("ToolsSpellCheck")
    Me.umToolsThesaurusCheck1 = New Janus.Windows.UI.CommandBars.UICommand("ToolsThesuarusCheck")
    Me.Separator33 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umToolsDocumentStatistics1 = New Janus.Windows.UI.CommandBars.UICommand("ToolsDocumentStatistics")
    Me.umTableMenu = New Janus.Windows.UI.CommandBars.UICommand("Table Menu")
    Me.umTableInsertMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TableInsertMenu")
    Me.umTableDeleteMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TableDeleteMenu")
    Me.umTableSelectMenu1 = New Janus.Windows.UI.CommandBars.UICommand("TableSelectMenu")
    Me.Separator27 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umTableGridLines1 = New Janus.Windows.UI.CommandBars.UICommand("TableGridLines")
    Me.Separator28 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umTableProperties1 = New Janus.Windows.UI.CommandBars.UICommand("TableProperties")
    Me.umDatabaseMenu = New Janus.Windows.UI.CommandBars.UICommand("Database Menu")
    Me.umFileSave = New Janus.Windows.UI.CommandBars.UICommand("FileSave")
    Me.umFileSaveAs = New Janus.Windows.UI.CommandBars.UICommand("FileSaveAs")
    Me.umFileExportPDF = New Janus.Windows.UI.CommandBars.UICommand("FileExportPDF")
    Me.umFilePrintPreview = New Janus.Windows.UI.CommandBars.UICommand("FilePrintPreview")
    Me.umFilePrint = New Janus.Windows.UI.CommandBars.UICommand("FilePrint")
    Me.umFilePageSetup = New Janus.Windows.UI.CommandBars.UICommand("FilePageSetup")
    Me.umFileClose = New Janus.Windows.UI.CommandBars.UICommand("FileClose")
    Me.umEditUndo = New Janus.Windows.UI.CommandBars.UICommand("EditUndo")
    Me.umEditRedo = New Janus.Windows.UI.CommandBars.UICommand("EditRedo")
    Me.umEditCut = New Janus.Windows.UI.CommandBars.UICommand("EditCut")
    Me.umEditCopy = New Janus.Windows.UI.CommandBars.UICommand("EditCopy")
    Me.umEditPaste = New Janus.Windows.UI.CommandBars.UICommand("EditPaste")
    Me.umEditDelete = New Janus.Windows.UI.CommandBars.UICommand("EditDelete")
    Me.umEditSelectAll = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
    Me.umEditFind = New Janus.Windows.UI.CommandBars.UICommand("EditFind")
    Me.umEditFindReplace = New Janus.Windows.UI.CommandBars.UICommand("EditFindReplace")
    Me.umViewNormalLayout = New Janus.Windows.UI.CommandBars.UICommand("ViewNormalLayout")
    Me.umViewPageLayout = New Janus.Windows.UI.CommandBars.UICommand("ViewPageLayout")
    Me.umViewHeadersFooters = New Janus.Windows.UI.CommandBars.UICommand("ViewHeadersFooters")
    Me.umViewStatusbar = New Janus.Windows.UI.CommandBars.UICommand("ViewStatusbar")
    Me.umViewRulerbar = New Janus.Windows.UI.CommandBars.UICommand("ViewRulerbar")
    Me.umViewZoomMenu = New Janus.Windows.UI.CommandBars.UICommand("ViewZoomMenu")
    Me.umViewZoom251 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom25")
    Me.umViewZoom501 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom50")
    Me.umViewZoom751 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom75")
    Me.umViewZoom1001 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom100")
    Me.umViewZoom1501 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom150")
    Me.umViewZoom2001 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom200")
    Me.umViewZoom3001 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom300")
    Me.Separator13 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umViewZoomPageWidth1 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoomPageWidth")
    Me.umViewZoomWholePage1 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoomWholePage")
    Me.umViewZoom25 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom25")
    Me.umViewZoom50 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom50")
    Me.umViewZoom75 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom75")
    Me.umViewZoom100 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom100")
    Me.umViewZoom150 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom150")
    Me.umViewZoom200 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom200")
    Me.umViewZoom300 = New Janus.Windows.UI.CommandBars.UICommand("ViewZoom300")
    Me.umViewZoomPageWidth = New Janus.Windows.UI.CommandBars.UICommand("ViewZoomPageWidth")
    Me.umViewZoomWholePage = New Janus.Windows.UI.CommandBars.UICommand("ViewZoomWholePage")
    Me.umInsertFile = New Janus.Windows.UI.CommandBars.UICommand("InsertFile")
    Me.umInsertImage = New Janus.Windows.UI.CommandBars.UICommand("InsertImage")
    Me.umInsertTextFrame = New Janus.Windows.UI.CommandBars.UICommand("InsertTextFrame")
    Me.umInsertField = New Janus.Windows.UI.CommandBars.UICommand("InsertField")
    Me.umInsertPageBreak = New Janus.Windows.UI.CommandBars.UICommand("InsertPageBreak")
    Me.umInsertAutoTextMenu = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextMenu")
    Me.umInsertAutoTextAuto31 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto3")
    Me.umInsertAutoTextAuto11 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto1")
    Me.umInsertAutoTextAuto21 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto2")
    Me.Separator17 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umInsertAutoTextAuto41 = New Janus.Windows.UI.CommandBars.UICommand("InsertAutoTextAuto4")
    Me.Separator18 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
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
    Me.umFormatTabs = New Janus.Windows.UI.CommandBars.UICommand("FormatTabs")
    Me.umFormatHeadersFooters = New Janus.Windows.UI.CommandBars.UICommand("FormatHeadersFooters")
    Me.umFormatStyles = New Janus.Windows.UI.CommandBars.UICommand("FormatStyles")
    Me.umFormatImage = New Janus.Windows.UI.CommandBars.UICommand("FormatImage")
    Me.umFormatTextBox = New Janus.Windows.UI.CommandBars.UICommand("FormatTextBox")
    Me.umFormatTextColor = New Janus.Windows.UI.CommandBars.UICommand("FormatTextColor")
    Me.umFormatTextHighlightColor = New Janus.Windows.UI.CommandBars.UICommand("FormatTextHighlightColor")
    Me.umFormatListStyleMenu = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleMenu")
    Me.umFormatListStyleAttributes1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleAttributes")
    Me.Separator21 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatListStyleIncreaseLevel1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleIncreaseLevel")
    Me.umFormatListStyleDecreaseLevel1 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleDecreaseLevel")
    Me.Separator22 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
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
    Me.umHeaderFooterPrevious = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterPrevious")
    Me.umHeaderFooterNext = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterNext")
    Me.umHeaderFooterSwitch = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterSwitch")
    Me.umHeaderFooterClose = New Janus.Windows.UI.CommandBars.UICommand("HeaderFooterClose")
    Me.umToolsThesaurusCheck = New Janus.Windows.UI.CommandBars.UICommand("ToolsThesuarusCheck")
    Me.TextFormatContextMenu = New Janus.Windows.UI.CommandBars.UICommand("TextFormatContextMenu")
    Me.umFormatCharacter2 = New Janus.Windows.UI.CommandBars.UICommand("FormatCharacter")
    Me.umFormatParagraph2 = New Janus.Windows.UI.CommandBars.UICommand("FormatParagraph")
    Me.Separator34 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatListStyleMenu2 = New Janus.Windows.UI.CommandBars.UICommand("FormatListStyleMenu")
    Me.Separator35 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.umFormatTextColor2 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextColor")
    Me.umFormatTextHighlightColor2 = New Janus.Windows.UI.CommandBars.UICommand("FormatTextHighlightColor")
    Me.umSaveDocAsTemplate = New Janus.Windows.UI.CommandBars.UICommand("SaveDocAsTemplate")
    Me.umFileNewDocument = New Janus.Windows.UI.CommandBars.UICommand("FileNewDocument")
    Me.umFileNewTemplate = New Janus.Windows.UI.CommandBars.UICommand("FileNewTemplate")
    Me.umFileOpenDocument = New Janus.Windows.UI.CommandBars.UICommand("FileOpenDocument")
    Me.umFileOpenTemplate = New Janus.Windows.UI.CommandBars.UICommand("FileOpenTemplate")
    Me.umcText = New Janus.Windows.UI.CommandBars.UIContextMenu
    Me.umTextFormatContextMenu = New Janus.Windows.UI.CommandBars.UICommand("TextFormatContextMenu")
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
    Me.umEditSelectAll14 = New Janus.Windows.UI.CommandBars.UICommand("EditSelectAll")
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
    Me.ucFormPanelManager = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
    Me.uxTemplatePanel = New Janus.Windows.UI.Dock.UIPanel
    Me.uxTemplatePanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
    Me.uxTemplateExplorerbar = New Janus.Windows.ExplorerBar.ExplorerBar
    Me.uxDocumentPanel = New Janus.Windows.UI.Dock.UIPanel
    Me.uxDocumentPanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
    Me.uxTextControl = New BRIROTEC.BRIROTECTextControl
    Me.uxTXRulerbar = New TXTextControl.RulerBar
    Me.uxDatabasePanel = New Janus.Windows.UI.Dock.UIPanel
    Me.uxDatabasePanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
    Me.uxStatusbar = New TXTextControl.StatusBar
    Me.umFileTemplateManager = New Janus.Windows.UI.CommandBars.UICommand("FileTemplateManager")
    Me.umFileTemplateManager1 = New Janus.Windows.UI.CommandBars.UICommand("FileTemplateManager")
    Me.Separator48 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
    Me.uxTIDatabaseContainer.SuspendLayout()
    CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTIPreviewContainer.SuspendLayout()
    CType(Me.uxTIInvoiceGroup, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTIInvoiceGroup.SuspendLayout()
    Me.uxTIPreviewDialogResult.SuspendLayout()
    CType(Me.uxTIContactsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTIContactsGroup.SuspendLayout()
    CType(Me.uxTIProjectsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTIProjectsGroup.SuspendLayout()
    Me.uxTISectionsContainer.SuspendLayout()
    CType(Me.uxTISections, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTISectionDialogResult.SuspendLayout()
    Me.uxTIFieldsContainer.SuspendLayout()
    CType(Me.uxTIFields, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTIFieldDialogResult.SuspendLayout()
    CType(Me.ucFormCommandManager, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umMainMenu, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umMainToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umFormatToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umHeaderFooterToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umcText, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umcImage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umcTextFrame, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.umcTable, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TopRebar1.SuspendLayout()
    CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxTemplatePanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTemplatePanel.SuspendLayout()
    Me.uxTemplatePanelContainer.SuspendLayout()
    CType(Me.uxTemplateExplorerbar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTemplateExplorerbar.SuspendLayout()
    CType(Me.uxDocumentPanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxDocumentPanel.SuspendLayout()
    Me.uxDocumentPanelContainer.SuspendLayout()
    CType(Me.uxDatabasePanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxDatabasePanel.SuspendLayout()
    Me.SuspendLayout()
    '
    'uxTIDatabaseContainer
    '
    Me.uxTIDatabaseContainer.Controls.Add(Me.uxTIDatabase)
    Me.uxTIDatabaseContainer.Location = New System.Drawing.Point(8, 31)
    Me.uxTIDatabaseContainer.Name = "uxTIDatabaseContainer"
    Me.uxTIDatabaseContainer.Size = New System.Drawing.Size(232, 30)
    Me.uxTIDatabaseContainer.TabIndex = 1
    '
    'uxTIDatabase
    '
    Me.uxTIDatabase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIDatabase.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
    Me.uxTIDatabase.DataMember = "Databases"
    Me.uxTIDatabase.DataSource = Me.ucDatabaseDataset
    Me.uxTIDatabase.DisplayMember = "Caption"
    Me.uxTIDatabase.Location = New System.Drawing.Point(4, 4)
    Me.uxTIDatabase.Name = "uxTIDatabase"
    Me.uxTIDatabase.SelectInDataSource = True
    Me.uxTIDatabase.Size = New System.Drawing.Size(224, 20)
    Me.uxTIDatabase.Sorted = True
    Me.uxTIDatabase.TabIndex = 0
    Me.uxTIDatabase.ValueMember = "Path"
    '
    'ucDatabaseDataset
    '
    Me.ucDatabaseDataset.DataSetName = "DatabaseDataset"
    Me.ucDatabaseDataset.Locale = New System.Globalization.CultureInfo("en-US")
    '
    'uxTIPreviewContainer
    '
    Me.uxTIPreviewContainer.Controls.Add(Me.uxTIInvoiceGroup)
    Me.uxTIPreviewContainer.Controls.Add(Me.uxTIPreviewDialogResult)
    Me.uxTIPreviewContainer.Controls.Add(Me.uxTIContactsGroup)
    Me.uxTIPreviewContainer.Controls.Add(Me.uxTIProjectsGroup)
    Me.uxTIPreviewContainer.Location = New System.Drawing.Point(8, 96)
    Me.uxTIPreviewContainer.Name = "uxTIPreviewContainer"
    Me.uxTIPreviewContainer.Size = New System.Drawing.Size(232, 247)
    Me.uxTIPreviewContainer.TabIndex = 5
    '
    'uxTIInvoiceGroup
    '
    Me.uxTIInvoiceGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIInvoiceGroup.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlGroupBackground
    Me.uxTIInvoiceGroup.Controls.Add(Me.uxTIInvoice)
    Me.uxTIInvoiceGroup.Controls.Add(Me.uxTIFilterInvoices)
    Me.uxTIInvoiceGroup.Location = New System.Drawing.Point(5, 136)
    Me.uxTIInvoiceGroup.Name = "uxTIInvoiceGroup"
    Me.uxTIInvoiceGroup.Size = New System.Drawing.Size(222, 68)
    Me.uxTIInvoiceGroup.TabIndex = 7
    Me.uxTIInvoiceGroup.Text = "Available Invoices"
    Me.uxTIInvoiceGroup.UseThemes = False
    '
    'uxTIInvoice
    '
    Me.uxTIInvoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIInvoice.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.uxTIInvoice.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.uxTIInvoice.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    Me.uxTIInvoice.DataMember = "InvoiceList"
    Me.uxTIInvoice.DataSource = Me.ucDatabaseDataset
    uxTIInvoiceLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""InvoiceID"">" & _
    "<Caption>Invoice #</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue />" & _
    "<DataMember>InvoiceID</DataMember><Key>InvoiceID</Key><Position>0</Position></Column0>" & _
    "<Column1 ID=""ProjectID""><Caption>ProjectID</Caption><DataMember>ProjectID</DataMember>" & _
    "<Key>ProjectID</Key><Position>1</Position><Visible>False</Visible></Column1></Columns>" & _
    "<GroupCondition ID="""" /></RootTable>" & _
    "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
    "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
    "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
    "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle>" & _
    "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
    "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
    "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
    "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
    "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
    "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
    "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
    "<WatermarkImage /><ControlStyle /><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit>" & _
    "<ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups>" & _
    "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection>" & _
    "<DisplayMember>InvoiceID</DisplayMember><ValueMember>InvoiceID</ValueMember></GridEXLayoutData>"
    Me.uxTIInvoice.DesignTimeLayout = uxTIInvoiceLayout
    Me.uxTIInvoice.DisplayMember = "InvoiceID"
    Me.uxTIInvoice.Location = New System.Drawing.Point(4, 44)
    Me.uxTIInvoice.Name = "uxTIInvoice"
    Me.uxTIInvoice.SelectedIndex = -1
    Me.uxTIInvoice.SelectedItem = Nothing
    Me.uxTIInvoice.Size = New System.Drawing.Size(212, 20)
    Me.uxTIInvoice.TabIndex = 1
    Me.uxTIInvoice.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.uxTIInvoice.Value = Nothing
    Me.uxTIInvoice.ValueMember = "InvoiceID"
    '
    'uxTIFilterInvoices
    '
    Me.uxTIFilterInvoices.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIFilterInvoices.BackColor = System.Drawing.Color.Transparent
    Me.uxTIFilterInvoices.Checked = True
    Me.uxTIFilterInvoices.CheckState = System.Windows.Forms.CheckState.Checked
    Me.uxTIFilterInvoices.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxTIFilterInvoices.Location = New System.Drawing.Point(8, 16)
    Me.uxTIFilterInvoices.Name = "uxTIFilterInvoices"
    Me.uxTIFilterInvoices.Size = New System.Drawing.Size(200, 24)
    Me.uxTIFilterInvoices.TabIndex = 0
    Me.uxTIFilterInvoices.Text = "Filter on Project"
    '
    'uxTIPreviewDialogResult
    '
    Me.uxTIPreviewDialogResult.BackColor = System.Drawing.Color.Transparent
    Me.uxTIPreviewDialogResult.Controls.Add(Me.uxTIShowData)
    Me.uxTIPreviewDialogResult.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.uxTIPreviewDialogResult.Location = New System.Drawing.Point(0, 211)
    Me.uxTIPreviewDialogResult.Name = "uxTIPreviewDialogResult"
    Me.uxTIPreviewDialogResult.Size = New System.Drawing.Size(232, 36)
    Me.uxTIPreviewDialogResult.TabIndex = 6
    '
    'uxTIShowData
    '
    Me.uxTIShowData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIShowData.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxTIShowData.Location = New System.Drawing.Point(126, 8)
    Me.uxTIShowData.Name = "uxTIShowData"
    Me.uxTIShowData.Size = New System.Drawing.Size(101, 23)
    Me.uxTIShowData.TabIndex = 2
    Me.uxTIShowData.Text = "Preview"
    '
    'uxTIContactsGroup
    '
    Me.uxTIContactsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIContactsGroup.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlGroupBackground
    Me.uxTIContactsGroup.Controls.Add(Me.uxTIContact)
    Me.uxTIContactsGroup.Controls.Add(Me.uxTIFilterContacts)
    Me.uxTIContactsGroup.Location = New System.Drawing.Point(4, 56)
    Me.uxTIContactsGroup.Name = "uxTIContactsGroup"
    Me.uxTIContactsGroup.Size = New System.Drawing.Size(222, 68)
    Me.uxTIContactsGroup.TabIndex = 5
    Me.uxTIContactsGroup.Text = "Available Contacts"
    Me.uxTIContactsGroup.UseThemes = False
    '
    'uxTIContact
    '
    Me.uxTIContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIContact.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.uxTIContact.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.uxTIContact.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    Me.uxTIContact.DataSource = Me.ucDatabaseDataset.ContactList
    uxTIContactLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""ID"">" & _
    "<Caption>ID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue />" & _
    "<DataMember>ID</DataMember><Key>ID</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
    "<Column1 ID=""FullName""><Caption>Contact</Caption><DataMember>FullName</DataMember>" & _
    "<EditType>NoEdit</EditType><Key>FullName</Key><Position>1</Position></Column1></Columns>" & _
    "<GroupCondition ID="""" /></RootTable>" & _
    "<RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle>" & _
    "<LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
    "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
    "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle>" & _
    "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
    "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
    "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
    "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
    "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
    "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
    "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
    "<WatermarkImage /><ControlStyle /><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit>" & _
    "<ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</ExpandableGroups>" & _
    "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection>" & _
    "<DisplayMember>FullName</DisplayMember><ValueMember>ID</ValueMember></GridEXLayoutData>"
    Me.uxTIContact.DesignTimeLayout = uxTIContactLayout
    Me.uxTIContact.DisplayMember = "FullName"
    Me.uxTIContact.Location = New System.Drawing.Point(4, 44)
    Me.uxTIContact.Name = "uxTIContact"
    Me.uxTIContact.SelectedIndex = -1
    Me.uxTIContact.SelectedItem = Nothing
    Me.uxTIContact.Size = New System.Drawing.Size(212, 20)
    Me.uxTIContact.TabIndex = 1
    Me.uxTIContact.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.uxTIContact.Value = Nothing
    Me.uxTIContact.ValueMember = "ID"
    '
    'uxTIFilterContacts
    '
    Me.uxTIFilterContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIFilterContacts.BackColor = System.Drawing.Color.Transparent
    Me.uxTIFilterContacts.Checked = True
    Me.uxTIFilterContacts.CheckState = System.Windows.Forms.CheckState.Checked
    Me.uxTIFilterContacts.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxTIFilterContacts.Location = New System.Drawing.Point(8, 16)
    Me.uxTIFilterContacts.Name = "uxTIFilterContacts"
    Me.uxTIFilterContacts.Size = New System.Drawing.Size(200, 24)
    Me.uxTIFilterContacts.TabIndex = 0
    Me.uxTIFilterContacts.Text = "Filter on Project"
    '
    'uxTIProjectsGroup
    '
    Me.uxTIProjectsGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIProjectsGroup.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.ControlGroupBackground
    Me.uxTIProjectsGroup.Controls.Add(Me.uxTIProject)
    Me.uxTIProjectsGroup.Location = New System.Drawing.Point(4, 4)
    Me.uxTIProjectsGroup.Name = "uxTIProjectsGroup"
    Me.uxTIProjectsGroup.Size = New System.Drawing.Size(222, 44)
    Me.uxTIProjectsGroup.TabIndex = 4
    Me.uxTIProjectsGroup.Text = "Available Projects"
    Me.uxTIProjectsGroup.UseThemes = False
    '
    'uxTIProject
    '
    Me.uxTIProject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTIProject.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.uxTIProject.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.uxTIProject.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    Me.uxTIProject.DataSource = Me.ucDatabaseDataset.ProjectList
    uxTIProjectLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""SystemID""" & _
    "><Caption>SystemID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringV" & _
    "alue><EmptyStringValue /><DataMember>SystemID</DataMember><Key>SystemID</Key><Po" & _
    "sition>0</Position><Visible>False</Visible></Column0><Column1 ID=""ProjectID""><" & _
    "Caption>Project</Caption><DataMember>ProjectID</DataMember><EditType>NoEdit</Ed" & _
    "itType><Key>ProjectID</Key><Position>1</Position></Column1></Columns><GroupCondi" & _
    "tion ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErro" & _
    "rsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><Pred" & _
    "efinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionForma" & _
    "tStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFor" & _
    "matStyle><GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</Predefin" & _
    "edStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>Grou" & _
    "pByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowForm" & _
    "atStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatSt" & _
    "yle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></Hea" & _
    "derFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</Pr" & _
    "edefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormat" & _
    "Style</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>Se" & _
    "lectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormat" & _
    "Style><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedIn" & _
    "activeFormatStyle><WatermarkImage /><ControlStyle /><VisualStyle>Standard</Visua" & _
    "lStyle><AllowEdit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><Ex" & _
    "pandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisib" & _
    "le><HideSelection>Highlight</HideSelection><DisplayMember>ProjectID</DisplayMemb" & _
    "er><ValueMember>SystemID</ValueMember></GridEXLayoutData>"
    Me.uxTIProject.DesignTimeLayout = uxTIProjectLayout
    Me.uxTIProject.DisplayMember = "ProjectID"
    Me.uxTIProject.Location = New System.Drawing.Point(4, 20)
    Me.uxTIProject.Name = "uxTIProject"
    Me.uxTIProject.SelectedIndex = -1
    Me.uxTIProject.SelectedItem = Nothing
    Me.uxTIProject.Size = New System.Drawing.Size(212, 20)
    Me.uxTIProject.TabIndex = 0
    Me.uxTIProject.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
    Me.uxTIProject.Value = Nothing
    Me.uxTIProject.ValueMember = "SystemID"
    '
    'uxTISectionsContainer
    '
    Me.uxTISectionsContainer.Controls.Add(Me.uxTISections)
    Me.uxTISectionsContainer.Controls.Add(Me.uxTISectionDialogResult)
    Me.uxTISectionsContainer.Location = New System.Drawing.Point(1, 16)
    Me.uxTISectionsContainer.Name = "uxTISectionsContainer"
    Me.uxTISectionsContainer.Size = New System.Drawing.Size(0, 0)
    Me.uxTISectionsContainer.TabIndex = 2
    '
    'uxTISections
    '
    Me.uxTISections.AllowColumnDrag = False
    Me.uxTISections.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    Me.uxTISections.ColumnAutoResize = True
    Me.uxTISections.DataMember = "DatabaseSections"
    Me.uxTISections.DataSource = Me.ucDatabaseDataset
    uxTISectionsLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>DatabaseSections</Caption><Columns Collect" & _
    "ion=""true""><Column0 ID=""Category""><Caption>Category</Caption><DataMember>Cate" & _
    "gory</DataMember><HideWhenGrouped>True</HideWhenGrouped><Key>Category</Key><Posi" & _
    "tion>0</Position><Width>42</Width></Column0><Column1 ID=""SectionKey""><Caption>" & _
    "SectionKey</Caption><TypeNameEmptyStringValue>System.String</TypeNameEmptyString" & _
    "Value><EmptyStringValue /><DataMember>SectionKey</DataMember><Key>SectionKey</K" & _
    "ey><Position>1</Position><Visible>False</Visible><Width>69</Width></Column1><Co" & _
    "lumn2 ID=""SectionCaption""><ButtonDisplayMode>Always</ButtonDisplayMode><Button" & _
    "Style>Ellipsis</ButtonStyle><Caption>Section</Caption><DataMember>SectionCapti" & _
    "on</DataMember><Key>SectionCaption</Key><Position>2</Position><Selectable>False" & _
    "</Selectable><Width>380</Width></Column2><Column3 ID=""SectionFile""><Caption>Se" & _
    "ctionFile</Caption><DataMember>SectionFile</DataMember><Key>SectionFile</Key><Po" & _
    "sition>3</Position><Visible>False</Visible><Width>104</Width></Column3></Column" & _
    "s><GroupCondition ID="""" /><GroupMode>Collapsed</GroupMode><Groups Collection=" & _
    """true""><Group0 ID=""Group0""><ColIndex>0</ColIndex><GroupInterval>Value</Group" & _
    "Interval></Group0></Groups><Key>DatabaseSections</Key><SortKeys Collection=""tru" & _
    "e""><SortKey0 ID=""SortKey0""><ColIndex>2</ColIndex></SortKey0></SortKeys></RootT" & _
    "able></GridEXLayoutData>"
    Me.uxTISections.DesignTimeLayout = uxTISectionsLayout
    Me.uxTISections.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uxTISections.GroupByBoxVisible = False
    Me.uxTISections.Location = New System.Drawing.Point(0, 0)
    Me.uxTISections.Name = "uxTISections"
    Me.uxTISections.TabIndex = 1
    '
    'uxTISectionDialogResult
    '
    Me.uxTISectionDialogResult.BackColor = System.Drawing.Color.Transparent
    Me.uxTISectionDialogResult.Controls.Add(Me.uxTINewSection)
    Me.uxTISectionDialogResult.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.uxTISectionDialogResult.Location = New System.Drawing.Point(0, -36)
    Me.uxTISectionDialogResult.Name = "uxTISectionDialogResult"
    Me.uxTISectionDialogResult.Size = New System.Drawing.Size(0, 36)
    Me.uxTISectionDialogResult.TabIndex = 0
    '
    'uxTINewSection
    '
    Me.uxTINewSection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTINewSection.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxTINewSection.Location = New System.Drawing.Point(-105, 7)
    Me.uxTINewSection.Name = "uxTINewSection"
    Me.uxTINewSection.Size = New System.Drawing.Size(105, 23)
    Me.uxTINewSection.TabIndex = 3
    Me.uxTINewSection.Text = "New Section"
    '
    'uxTIFieldsContainer
    '
    Me.uxTIFieldsContainer.Controls.Add(Me.uxTIFields)
    Me.uxTIFieldsContainer.Controls.Add(Me.uxTIFieldDialogResult)
    Me.uxTIFieldsContainer.Location = New System.Drawing.Point(1, 16)
    Me.uxTIFieldsContainer.Name = "uxTIFieldsContainer"
    Me.uxTIFieldsContainer.Size = New System.Drawing.Size(0, 0)
    Me.uxTIFieldsContainer.TabIndex = 3
    '
    'uxTIFields
    '
    Me.uxTIFields.AllowColumnDrag = False
    Me.uxTIFields.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    Me.uxTIFields.ColumnAutoResize = True
    Me.uxTIFields.DataMember = "DatabaseFields"
    Me.uxTIFields.DataSource = Me.ucDatabaseDataset
    uxTIFieldsLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>DatabaseFields</Caption><Columns Collectio" & _
    "n=""true""><Column0 ID=""Category""><Caption>Category</Caption><DataMember>Catego" & _
    "ry</DataMember><HideWhenGrouped>True</HideWhenGrouped><Key>Category</Key><Positi" & _
    "on>0</Position><Width>37</Width></Column0><Column1 ID=""FieldKey""><Caption>Fiel" & _
    "dKey</Caption><TypeNameEmptyStringValue>System.String</TypeNameEmptyStringValue" & _
    "><EmptyStringValue /><DataMember>FieldKey</DataMember><Key>FieldKey</Key><Positi" & _
    "on>1</Position><Selectable>False</Selectable><Visible>False</Visible><Width>52<" & _
    "/Width></Column1><Column2 ID=""FieldCaption""><ButtonDisplayMode>Always</ButtonD" & _
    "isplayMode><ButtonStyle>Ellipsis</ButtonStyle><Caption>Field</Caption><DataMemb" & _
    "er>FieldCaption</DataMember><Key>FieldCaption</Key><Position>2</Position><Select" & _
    "able>False</Selectable><Width>380</Width></Column2><Column3 ID=""SQLStatement""" & _
    "><Caption>SQLStatement</Caption><DataMember>SQLStatement</DataMember><Key>SQLSta" & _
    "tement</Key><Position>3</Position><Visible>False</Visible><Width>67</Width></Co" & _
    "lumn3><Column4 ID=""IsMulti""><Caption>IsMulti</Caption><ColumnType>CheckBox</Co" & _
    "lumnType><DataMember>IsMulti</DataMember><EditType>CheckBox</EditType><Key>IsMul" & _
    "ti</Key><Position>4</Position><Visible>False</Visible><Width>105</Width></Column" & _
    "4></Columns><GroupCondition ID="""" /><GroupMode>Collapsed</GroupMode><Groups Col" & _
    "lection=""true""><Group0 ID=""Group0""><ColIndex>0</ColIndex><GroupInterval>Value" & _
    "</GroupInterval></Group0></Groups><Key>DatabaseFields</Key></RootTable></GridEX" & _
    "LayoutData>"
    Me.uxTIFields.DesignTimeLayout = uxTIFieldsLayout
    Me.uxTIFields.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uxTIFields.GroupByBoxVisible = False
    Me.uxTIFields.Location = New System.Drawing.Point(0, 0)
    Me.uxTIFields.Name = "uxTIFields"
    Me.uxTIFields.TabIndex = 2
    '
    'uxTIFieldDialogResult
    '
    Me.uxTIFieldDialogResult.BackColor = System.Drawing.Color.Transparent
    Me.uxTIFieldDialogResult.Controls.Add(Me.uxTINewField)
    Me.uxTIFieldDialogResult.Controls.Add(Me.uxTIShowFieldNames)
    Me.uxTIFieldDialogResult.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.uxTIFieldDialogResult.Location = New System.Drawing.Point(0, -36)
    Me.uxTIFieldDialogResult.Name = "uxTIFieldDialogResult"
    Me.uxTIFieldDialogResult.Size = New System.Drawing.Size(0, 36)
    Me.uxTIFieldDialogResult.TabIndex = 1
    '
    'uxTINewField
    '
    Me.uxTINewField.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.uxTINewField.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxTINewField.Location = New System.Drawing.Point(-73, 8)
    Me.uxTINewField.Name = "uxTINewField"
    Me.uxTINewField.Size = New System.Drawing.Size(73, 23)
    Me.uxTINewField.TabIndex = 2
    Me.uxTINewField.Text = "New Field"
    '
    'uxTIShowFieldNames
    '
    Me.uxTIShowFieldNames.BackColor = System.Drawing.Color.Transparent
    Me.uxTIShowFieldNames.Checked = True
    Me.uxTIShowFieldNames.CheckState = System.Windows.Forms.CheckState.Checked
    Me.uxTIShowFieldNames.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.uxTIShowFieldNames.Location = New System.Drawing.Point(8, 8)
    Me.uxTIShowFieldNames.Name = "uxTIShowFieldNames"
    Me.uxTIShowFieldNames.Size = New System.Drawing.Size(120, 24)
    Me.uxTIShowFieldNames.TabIndex = 0
    Me.uxTIShowFieldNames.Text = "Show Field Names"
    '
    'uxTXButtonbar
    '
    Me.uxTXButtonbar.BackColor = System.Drawing.SystemColors.Control
    Me.uxTXButtonbar.Location = New System.Drawing.Point(4, 32)
    Me.uxTXButtonbar.Name = "uxTXButtonbar"
    Me.uxTXButtonbar.Size = New System.Drawing.Size(100, 28)
    Me.uxTXButtonbar.TabIndex = 7
    '
    'ucFormCommandManager
    '
    Me.ucFormCommandManager.AllowClose = Janus.Windows.UI.InheritableBoolean.[False]
    Me.ucFormCommandManager.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
    Me.ucFormCommandManager.AlwaysShowFullMenus = True
    Me.ucFormCommandManager.BottomRebar = Me.BottomRebar1
    Me.ucFormCommandManager.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.umMainMenu, Me.umMainToolbar, Me.umFormatToolbar, Me.umHeaderFooterToolbar})
    Me.ucFormCommandManager.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatToolbarItem, Me.umFileMenu, Me.umEditMenu, Me.umViewMenu, Me.umInsertMenu, Me.umFormatMenu, Me.umToolsMenu, Me.umTableMenu, Me.umDatabaseMenu, Me.umFileSave, Me.umFileSaveAs, Me.umFileExportPDF, Me.umFilePrintPreview, Me.umFilePrint, Me.umFilePageSetup, Me.umFileClose, Me.umEditUndo, Me.umEditRedo, Me.umEditCut, Me.umEditCopy, Me.umEditPaste, Me.umEditDelete, Me.umEditSelectAll, Me.umEditFind, Me.umEditFindReplace, Me.umViewNormalLayout, Me.umViewPageLayout, Me.umViewHeadersFooters, Me.umViewStatusbar, Me.umViewRulerbar, Me.umViewZoomMenu, Me.umViewZoom25, Me.umViewZoom50, Me.umViewZoom75, Me.umViewZoom100, Me.umViewZoom150, Me.umViewZoom200, Me.umViewZoom300, Me.umViewZoomPageWidth, Me.umViewZoomWholePage, Me.umInsertFile, Me.umInsertImage, Me.umInsertTextFrame, Me.umInsertField, Me.umInsertPageBreak, Me.umInsertAutoTextMenu, Me.umInsertAutoTextAuto1, Me.umInsertAutoTextAuto2, Me.umInsertAutoTextAuto3, Me.umInsertAutoTextAuto4, Me.umInsertAutoTextAuto5, Me.umInsertAutoTextAuto6, Me.umInsertAutoTextAuto7, Me.umInsertAutoTextAuto8, Me.umInsertAutoTextAuto9, Me.umFormatCharacter, Me.umFormatParagraph, Me.umFormatTabs, Me.umFormatHeadersFooters, Me.umFormatStyles, Me.umFormatImage, Me.umFormatTextBox, Me.umFormatTextColor, Me.umFormatTextHighlightColor, Me.umFormatListStyleMenu, Me.umFormatListStyleAttributes, Me.umFormatListStyleIncreaseLevel, Me.umFormatListStyleDecreaseLevel, Me.umFormatListStyleFormat1, Me.umFormatListStyleFormat2, Me.umFormatListStyleFormat3, Me.umFormatListStyleFormat4, Me.umFormatListStyleFormat5, Me.umFormatListStyleFormat6, Me.umToolsSpellCheck, Me.umToolsDocumentStatistics, Me.umTableInsertMenu, Me.umTableDeleteMenu, Me.umTableSelectMenu, Me.umTableInsertTable, Me.umTableInsertRows, Me.umTableInsertColumns, Me.umTableDeleteTable, Me.umTableDeleteRows, Me.umTableDeleteColumns, Me.umTableSelectTable, Me.umTableSelectRow, Me.umTableSelectCell, Me.umTableGridLines, Me.umTableProperties, Me.umHeaderFooterPrevious, Me.umHeaderFooterNext, Me.umHeaderFooterSwitch, Me.umHeaderFooterClose, Me.umToolsThesaurusCheck, Me.TextFormatContextMenu, Me.umSaveDocAsTemplate, Me.umFileNewDocument, Me.umFileNewTemplate, Me.umFileOpenDocument, Me.umFileOpenTemplate, Me.umFileTemplateManager})
    Me.ucFormCommandManager.ContainerControl = Me
    Me.ucFormCommandManager.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.umcText, Me.umcImage, Me.umcTextFrame, Me.umcTable})
    Me.ucFormCommandManager.Id = New System.Guid("ef74c962-e694-466b-b16f-eef3f4535cb6")
    Me.ucFormCommandManager.ImageList = Me.ucSmallImageList
    Me.ucFormCommandManager.LeftRebar = Me.LeftRebar1
    Me.ucFormCommandManager.RightRebar = Me.RightRebar1
    Me.ucFormCommandManager.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.[False]
    Me.ucFormCommandManager.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[False]
    Me.ucFormCommandManager.TopRebar = Me.TopRebar1
    Me.ucFormCommandManager.UseThemes = False
    Me.ucFormCommandManager.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
    '
    'BottomRebar1
    '
    Me.BottomRebar1.CommandManager = Me.ucFormCommandManager
    Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
    Me.BottomRebar1.Name = "BottomRebar1"
    Me.BottomRebar1.Size = New System.Drawing.Size(100, 0)
    Me.BottomRebar1.TabIndex = 0
    '
    'umMainMenu
    '
    Me.umMainMenu.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
    Me.umMainMenu.CommandManager = Me.ucFormCommandManager
    Me.umMainMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFileMenu1, Me.umEditMenu1, Me.umViewMenu1, Me.umInsertMenu1, Me.umFormatMenu1, Me.umToolsMenu1, Me.umTableMenu1, Me.umDatabaseMenu1})
    Me.umMainMenu.Key = "Main Menu"
    Me.umMainMenu.Location = New System.Drawing.Point(0, 0)
    Me.umMainMenu.Name = "umMainMenu"
    Me.umMainMenu.RowIndex = 0
    Me.umMainMenu.Size = New System.Drawing.Size(1016, 24)
    Me.umMainMenu.TabIndex = 0
    Me.umMainMenu.Text = "Main Menu"
    '
    'umFileMenu1
    '
    Me.umFileMenu1.Key = "File Menu"
    Me.umFileMenu1.Name = "umFileMenu1"
    '
    'umEditMenu1
    '
    Me.umEditMenu1.Key = "Edit Menu"
    Me.umEditMenu1.Name = "umEditMenu1"
    '
    'umViewMenu1
    '
    Me.umViewMenu1.Key = "View Menu"
    Me.umViewMenu1.Name = "umViewMenu1"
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
    Me.umMainToolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFileNewDocument2, Me.umFileOpenDocument2, Me.umFileSave2, Me.Separator5, Me.umFilePrintPreview2, Me.umFilePrint2, Me.Separator6, Me.umEditCut2, Me.umEditCopy2, Me.umEditPaste2, Me.Separator14, Me.umEditUndo2, Me.umEditRedo2, Me.Separator15, Me.umEditFind2, Me.Separator16, Me.umToolsSpellCheck2})
    Me.umMainToolbar.Key = "Main Toolbar"
    Me.umMainToolbar.Location = New System.Drawing.Point(0, 24)
    Me.umMainToolbar.Name = "umMainToolbar"
    Me.umMainToolbar.RowIndex = 1
    Me.umMainToolbar.Size = New System.Drawing.Size(304, 26)
    Me.umMainToolbar.TabIndex = 1
    Me.umMainToolbar.Text = "Main Toolbar"
    '
    'umFileNewDocument2
    '
    Me.umFileNewDocument2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umFileNewDocument2.Key = "FileNewDocument"
    Me.umFileNewDocument2.Name = "umFileNewDocument2"
    '
    'umFileOpenDocument2
    '
    Me.umFileOpenDocument2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umFileOpenDocument2.Key = "FileOpenDocument"
    Me.umFileOpenDocument2.Name = "umFileOpenDocument2"
    '
    'umFileSave2
    '
    Me.umFileSave2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umFileSave2.Key = "FileSave"
    Me.umFileSave2.Name = "umFileSave2"
    '
    'Separator5
    '
    Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator5.Key = "Separator"
    Me.Separator5.Name = "Separator5"
    '
    'umFilePrintPreview2
    '
    Me.umFilePrintPreview2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umFilePrintPreview2.Key = "FilePrintPreview"
    Me.umFilePrintPreview2.Name = "umFilePrintPreview2"
    '
    'umFilePrint2
    '
    Me.umFilePrint2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umFilePrint2.Key = "FilePrint"
    Me.umFilePrint2.Name = "umFilePrint2"
    '
    'Separator6
    '
    Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator6.Key = "Separator"
    Me.Separator6.Name = "Separator6"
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
    'Separator14
    '
    Me.Separator14.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator14.Key = "Separator"
    Me.Separator14.Name = "Separator14"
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
    'Separator15
    '
    Me.Separator15.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator15.Key = "Separator"
    Me.Separator15.Name = "Separator15"
    '
    'umEditFind2
    '
    Me.umEditFind2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umEditFind2.Key = "EditFind"
    Me.umEditFind2.Name = "umEditFind2"
    '
    'Separator16
    '
    Me.Separator16.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator16.Key = "Separator"
    Me.Separator16.Name = "Separator16"
    '
    'umToolsSpellCheck2
    '
    Me.umToolsSpellCheck2.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umToolsSpellCheck2.Key = "ToolsSpellCheck"
    Me.umToolsSpellCheck2.Name = "umToolsSpellCheck2"
    '
    'umFormatToolbar
    '
    Me.umFormatToolbar.CommandManager = Me.ucFormCommandManager
    Me.umFormatToolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatToolbarItem1})
    Me.umFormatToolbar.Key = "Format Toolbar"
    Me.umFormatToolbar.Location = New System.Drawing.Point(0, 50)
    Me.umFormatToolbar.Name = "umFormatToolbar"
    Me.umFormatToolbar.RowIndex = 2
    Me.umFormatToolbar.Size = New System.Drawing.Size(94, 26)
    Me.umFormatToolbar.TabIndex = 2
    Me.umFormatToolbar.Text = "Format Toolbar"
    '
    'umFormatToolbarItem1
    '
    Me.umFormatToolbarItem1.Key = "Format Toolbar"
    Me.umFormatToolbarItem1.Name = "umFormatToolbarItem1"
    '
    'umHeaderFooterToolbar
    '
    Me.umHeaderFooterToolbar.AllowClose = Janus.Windows.UI.InheritableBoolean.[False]
    Me.umHeaderFooterToolbar.CommandManager = Me.ucFormCommandManager
    Me.umHeaderFooterToolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umInsertAutoTextMenu2, Me.Separator29, Me.umInsertAutoTextAuto32, Me.umInsertAutoTextAuto71, Me.Separator30, Me.umInsertAutoTextAuto81, Me.umInsertAutoTextAuto91, Me.Separator31, Me.umHeaderFooterSwitch1, Me.umHeaderFooterPrevious1, Me.umHeaderFooterNext1, Me.Separator32, Me.umHeaderFooterClose1})
    Me.umHeaderFooterToolbar.DockStyle = Janus.Windows.UI.CommandBars.BarsDockStyle.Left
    Me.umHeaderFooterToolbar.FloatingLocation = New System.Drawing.Point(407, 312)
    Me.umHeaderFooterToolbar.FloatingSize = New System.Drawing.Size(310, 22)
    Me.umHeaderFooterToolbar.Key = "Headers & Footers Toobar"
    Me.umHeaderFooterToolbar.Location = New System.Drawing.Point(3, 21)
    Me.umHeaderFooterToolbar.Name = "umHeaderFooterToolbar"
    Me.umHeaderFooterToolbar.RowIndex = 2
    Me.umHeaderFooterToolbar.Size = New System.Drawing.Size(310, 22)
    Me.umHeaderFooterToolbar.TabIndex = 3
    Me.umHeaderFooterToolbar.Text = "Headers & Footers Toolbar"
    Me.umHeaderFooterToolbar.Visible = False
    '
    'umInsertAutoTextMenu2
    '
    Me.umInsertAutoTextMenu2.Key = "InsertAutoTextMenu"
    Me.umInsertAutoTextMenu2.Name = "umInsertAutoTextMenu2"
    Me.umInsertAutoTextMenu2.Text = "Insert Auto Text"
    '
    'Separator29
    '
    Me.Separator29.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator29.Key = "Separator"
    Me.Separator29.Name = "Separator29"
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
    'Separator30
    '
    Me.Separator30.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator30.Key = "Separator"
    Me.Separator30.Name = "Separator30"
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
    'Separator31
    '
    Me.Separator31.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator31.Key = "Separator"
    Me.Separator31.Name = "Separator31"
    '
    'umHeaderFooterSwitch1
    '
    Me.umHeaderFooterSwitch1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umHeaderFooterSwitch1.Key = "HeaderFooterSwitch"
    Me.umHeaderFooterSwitch1.Name = "umHeaderFooterSwitch1"
    '
    'umHeaderFooterPrevious1
    '
    Me.umHeaderFooterPrevious1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umHeaderFooterPrevious1.Key = "HeaderFooterPrevious"
    Me.umHeaderFooterPrevious1.Name = "umHeaderFooterPrevious1"
    '
    'umHeaderFooterNext1
    '
    Me.umHeaderFooterNext1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
    Me.umHeaderFooterNext1.Key = "HeaderFooterNext"
    Me.umHeaderFooterNext1.Name = "umHeaderFooterNext1"
    '
    'Separator32
    '
    Me.Separator32.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator32.Key = "Separator"
    Me.Separator32.Name = "Separator32"
    '
    'umHeaderFooterClose1
    '
    Me.umHeaderFooterClose1.Key = "HeaderFooterClose"
    Me.umHeaderFooterClose1.Name = "umHeaderFooterClose1"
    '
    'umFormatToolbarItem
    '
    Me.umFormatToolbarItem.CommandType = Janus.Windows.UI.CommandBars.CommandType.ControlContainer
    Me.umFormatToolbarItem.ControlWidth = 770
    Me.umFormatToolbarItem.Key = "Format Toolbar"
    Me.umFormatToolbarItem.Name = "umFormatToolbarItem"
    Me.umFormatToolbarItem.Text = "Format Toolbar"
    '
    'umFileMenu
    '
    Me.umFileMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFileNewDocument1, Me.umFileNewTemplate1, Me.umFileOpenDocument1, Me.umFileOpenTemplate1, Me.umFileSave1, Me.umFileSaveAs1, Me.umSaveDocAsTemplate1, Me.Separator1, Me.umFileTemplateManager1, Me.Separator48, Me.umFileExportPDF1, Me.Separator2, Me.umFilePrintPreview1, Me.umFilePrint1, Me.Separator3, Me.umFilePageSetup1, Me.Separator4, Me.umFileClose1})
    Me.umFileMenu.Key = "File Menu"
    Me.umFileMenu.MergeType = Janus.Windows.UI.CommandBars.CommandMergeType.Add
    Me.umFileMenu.Name = "umFileMenu"
    Me.umFileMenu.Text = "&File"
    '
    'umFileNewDocument1
    '
    Me.umFileNewDocument1.Key = "FileNewDocument"
    Me.umFileNewDocument1.Name = "umFileNewDocument1"
    '
    'umFileNewTemplate1
    '
    Me.umFileNewTemplate1.Key = "FileNewTemplate"
    Me.umFileNewTemplate1.Name = "umFileNewTemplate1"
    '
    'umFileOpenDocument1
    '
    Me.umFileOpenDocument1.Key = "FileOpenDocument"
    Me.umFileOpenDocument1.Name = "umFileOpenDocument1"
    '
    'umFileOpenTemplate1
    '
    Me.umFileOpenTemplate1.Key = "FileOpenTemplate"
    Me.umFileOpenTemplate1.Name = "umFileOpenTemplate1"
    '
    'umFileSave1
    '
    Me.umFileSave1.Key = "FileSave"
    Me.umFileSave1.Name = "umFileSave1"
    '
    'umFileSaveAs1
    '
    Me.umFileSaveAs1.Key = "FileSaveAs"
    Me.umFileSaveAs1.Name = "umFileSaveAs1"
    '
    'umSaveDocAsTemplate1
    '
    Me.umSaveDocAsTemplate1.Key = "SaveDocAsTemplate"
    Me.umSaveDocAsTemplate1.Name = "umSaveDocAsTemplate1"
    '
    'Separator1
    '
    Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator1.Key = "Separator"
    Me.Separator1.Name = "Separator1"
    '
    'umFileExportPDF1
    '
    Me.umFileExportPDF1.Key = "FileExportPDF"
    Me.umFileExportPDF1.Name = "umFileExportPDF1"
    '
    'Separator2
    '
    Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator2.Key = "Separator"
    Me.Separator2.Name = "Separator2"
    '
    'umFilePrintPreview1
    '
    Me.umFilePrintPreview1.Key = "FilePrintPreview"
    Me.umFilePrintPreview1.Name = "umFilePrintPreview1"
    '
    'umFilePrint1
    '
    Me.umFilePrint1.Key = "FilePrint"
    Me.umFilePrint1.Name = "umFilePrint1"
    '
    'Separator3
    '
    Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator3.Key = "Separator"
    Me.Separator3.Name = "Separator3"
    '
    'umFilePageSetup1
    '
    Me.umFilePageSetup1.Key = "FilePageSetup"
    Me.umFilePageSetup1.Name = "umFilePageSetup1"
    '
    'Separator4
    '
    Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator4.Key = "Separator"
    Me.Separator4.Name = "Separator4"
    '
    'umFileClose1
    '
    Me.umFileClose1.Key = "FileClose"
    Me.umFileClose1.Name = "umFileClose1"
    '
    'umEditMenu
    '
    Me.umEditMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditUndo1, Me.umEditRedo1, Me.Separator7, Me.umEditCut1, Me.umEditCopy1, Me.umEditPaste1, Me.umEditDelete1, Me.Separator8, Me.umEditSelectAll1, Me.Separator9, Me.umEditFind1, Me.umEditFindReplace1})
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
    'Separator7
    '
    Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator7.Key = "Separator"
    Me.Separator7.Name = "Separator7"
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
    'Separator8
    '
    Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator8.Key = "Separator"
    Me.Separator8.Name = "Separator8"
    '
    'umEditSelectAll1
    '
    Me.umEditSelectAll1.Key = "EditSelectAll"
    Me.umEditSelectAll1.Name = "umEditSelectAll1"
    '
    'Separator9
    '
    Me.Separator9.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator9.Key = "Separator"
    Me.Separator9.Name = "Separator9"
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
    'umViewMenu
    '
    Me.umViewMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umViewNormalLayout1, Me.umViewPageLayout1, Me.Separator10, Me.umViewHeadersFooters1, Me.Separator11, Me.umViewStatusbar1, Me.umViewRulerbar1, Me.Separator12, Me.umViewZoomMenu1})
    Me.umViewMenu.Key = "View Menu"
    Me.umViewMenu.Name = "umViewMenu"
    Me.umViewMenu.Text = "&View"
    '
    'umViewNormalLayout1
    '
    Me.umViewNormalLayout1.Key = "ViewNormalLayout"
    Me.umViewNormalLayout1.Name = "umViewNormalLayout1"
    '
    'umViewPageLayout1
    '
    Me.umViewPageLayout1.Key = "ViewPageLayout"
    Me.umViewPageLayout1.Name = "umViewPageLayout1"
    '
    'Separator10
    '
    Me.Separator10.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator10.Key = "Separator"
    Me.Separator10.Name = "Separator10"
    '
    'umViewHeadersFooters1
    '
    Me.umViewHeadersFooters1.Key = "ViewHeadersFooters"
    Me.umViewHeadersFooters1.Name = "umViewHeadersFooters1"
    '
    'Separator11
    '
    Me.Separator11.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator11.Key = "Separator"
    Me.Separator11.Name = "Separator11"
    '
    'umViewStatusbar1
    '
    Me.umViewStatusbar1.Key = "ViewStatusbar"
    Me.umViewStatusbar1.Name = "umViewStatusbar1"
    '
    'umViewRulerbar1
    '
    Me.umViewRulerbar1.Key = "ViewRulerbar"
    Me.umViewRulerbar1.Name = "umViewRulerbar1"
    '
    'Separator12
    '
    Me.Separator12.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator12.Key = "Separator"
    Me.Separator12.Name = "Separator12"
    '
    'umViewZoomMenu1
    '
    Me.umViewZoomMenu1.Key = "ViewZoomMenu"
    Me.umViewZoomMenu1.Name = "umViewZoomMenu1"
    '
    'umInsertMenu
    '
    Me.umInsertMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umInsertFile1, Me.umInsertImage1, Me.umInsertField1, Me.umInsertTextFrame1, Me.Separator19, Me.umInsertPageBreak1, Me.Separator20, Me.umInsertAutoTextMenu1})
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
    'Separator19
    '
    Me.Separator19.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator19.Key = "Separator"
    Me.Separator19.Name = "Separator19"
    '
    'umInsertPageBreak1
    '
    Me.umInsertPageBreak1.Key = "InsertPageBreak"
    Me.umInsertPageBreak1.Name = "umInsertPageBreak1"
    '
    'Separator20
    '
    Me.Separator20.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator20.Key = "Separator"
    Me.Separator20.Name = "Separator20"
    '
    'umInsertAutoTextMenu1
    '
    Me.umInsertAutoTextMenu1.Key = "InsertAutoTextMenu"
    Me.umInsertAutoTextMenu1.Name = "umInsertAutoTextMenu1"
    '
    'umFormatMenu
    '
    Me.umFormatMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatCharacter1, Me.umFormatParagraph1, Me.umFormatTabs1, Me.Separator23, Me.umFormatHeadersFooters1, Me.Separator24, Me.umFormatStyles1, Me.umFormatImage1, Me.Separator25, Me.umFormatListStyleMenu1, Me.Separator26, Me.umFormatTextColor1, Me.umFormatTextHighlightColor1})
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
    'umFormatTabs1
    '
    Me.umFormatTabs1.Key = "FormatTabs"
    Me.umFormatTabs1.Name = "umFormatTabs1"
    '
    'Separator23
    '
    Me.Separator23.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator23.Key = "Separator"
    Me.Separator23.Name = "Separator23"
    '
    'umFormatHeadersFooters1
    '
    Me.umFormatHeadersFooters1.Key = "FormatHeadersFooters"
    Me.umFormatHeadersFooters1.Name = "umFormatHeadersFooters1"
    '
    'Separator24
    '
    Me.Separator24.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator24.Key = "Separator"
    Me.Separator24.Name = "Separator24"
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
    'Separator25
    '
    Me.Separator25.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator25.Key = "Separator"
    Me.Separator25.Name = "Separator25"
    '
    'umFormatListStyleMenu1
    '
    Me.umFormatListStyleMenu1.Key = "FormatListStyleMenu"
    Me.umFormatListStyleMenu1.Name = "umFormatListStyleMenu1"
    '
    'Separator26
    '
    Me.Separator26.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator26.Key = "Separator"
    Me.Separator26.Name = "Separator26"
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
    Me.umToolsMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umToolsSpellCheck1, Me.umToolsThesaurusCheck1, Me.Separator33, Me.umToolsDocumentStatistics1})
    Me.umToolsMenu.Key = "Tools Menu"
    Me.umToolsMenu.Name = "umToolsMenu"
    Me.umToolsMenu.Text = "&Tools"
    '
    'umToolsSpellCheck1
    '
    Me.umToolsSpellCheck1.Key = "ToolsSpellCheck"
    Me.umToolsSpellCheck1.Name = "umToolsSpellCheck1"
    '
    'umToolsThesaurusCheck1
    '
    Me.umToolsThesaurusCheck1.Key = "ToolsThesuarusCheck"
    Me.umToolsThesaurusCheck1.Name = "umToolsThesaurusCheck1"
    '
    'Separator33
    '
    Me.Separator33.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator33.Key = "Separator"
    Me.Separator33.Name = "Separator33"
    '
    'umToolsDocumentStatistics1
    '
    Me.umToolsDocumentStatistics1.Key = "ToolsDocumentStatistics"
    Me.umToolsDocumentStatistics1.Name = "umToolsDocumentStatistics1"
    '
    'umTableMenu
    '
    Me.umTableMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTableInsertMenu1, Me.umTableDeleteMenu1, Me.umTableSelectMenu1, Me.Separator27, Me.umTableGridLines1, Me.Separator28, Me.umTableProperties1})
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
    'Separator27
    '
    Me.Separator27.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator27.Key = "Separator"
    Me.Separator27.Name = "Separator27"
    '
    'umTableGridLines1
    '
    Me.umTableGridLines1.Key = "TableGridLines"
    Me.umTableGridLines1.Name = "umTableGridLines1"
    '
    'Separator28
    '
    Me.Separator28.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator28.Key = "Separator"
    Me.Separator28.Name = "Separator28"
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
    'umFileSave
    '
    Me.umFileSave.ImageIndex = 0
    Me.umFileSave.Key = "FileSave"
    Me.umFileSave.Name = "umFileSave"
    Me.umFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
    Me.umFileSave.Text = "&Save"
    '
    'umFileSaveAs
    '
    Me.umFileSaveAs.Key = "FileSaveAs"
    Me.umFileSaveAs.Name = "umFileSaveAs"
    Me.umFileSaveAs.Text = "Save &As..."
    '
    'umFileExportPDF
    '
    Me.umFileExportPDF.Key = "FileExportPDF"
    Me.umFileExportPDF.Name = "umFileExportPDF"
    Me.umFileExportPDF.Text = "&Export to PDF.."
    '
    'umFilePrintPreview
    '
    Me.umFilePrintPreview.ImageIndex = 1
    Me.umFilePrintPreview.Key = "FilePrintPreview"
    Me.umFilePrintPreview.Name = "umFilePrintPreview"
    Me.umFilePrintPreview.Text = "Print Pre&view..."
    '
    'umFilePrint
    '
    Me.umFilePrint.ImageIndex = 2
    Me.umFilePrint.Key = "FilePrint"
    Me.umFilePrint.Name = "umFilePrint"
    Me.umFilePrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
    Me.umFilePrint.Text = "&Print..."
    '
    'umFilePageSetup
    '
    Me.umFilePageSetup.Key = "FilePageSetup"
    Me.umFilePageSetup.Name = "umFilePageSetup"
    Me.umFilePageSetup.Text = "Page Se&tup..."
    '
    'umFileClose
    '
    Me.umFileClose.Key = "FileClose"
    Me.umFileClose.Name = "umFileClose"
    Me.umFileClose.Text = "&Close"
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
    'umViewNormalLayout
    '
    Me.umViewNormalLayout.CommandType = Janus.Windows.UI.CommandBars.CommandType.ToggleButton
    Me.umViewNormalLayout.Key = "ViewNormalLayout"
    Me.umViewNormalLayout.Name = "umViewNormalLayout"
    Me.umViewNormalLayout.Text = "&Normal"
    '
    'umViewPageLayout
    '
    Me.umViewPageLayout.CommandType = Janus.Windows.UI.CommandBars.CommandType.ToggleButton
    Me.umViewPageLayout.Key = "ViewPageLayout"
    Me.umViewPageLayout.Name = "umViewPageLayout"
    Me.umViewPageLayout.Text = "&Page Layout"
    '
    'umViewHeadersFooters
    '
    Me.umViewHeadersFooters.CommandType = Janus.Windows.UI.CommandBars.CommandType.ToggleButton
    Me.umViewHeadersFooters.Key = "ViewHeadersFooters"
    Me.umViewHeadersFooters.Name = "umViewHeadersFooters"
    Me.umViewHeadersFooters.Text = "&Headers && Footers"
    '
    'umViewStatusbar
    '
    Me.umViewStatusbar.CommandType = Janus.Windows.UI.CommandBars.CommandType.ToggleButton
    Me.umViewStatusbar.Key = "ViewStatusbar"
    Me.umViewStatusbar.Name = "umViewStatusbar"
    Me.umViewStatusbar.Text = "&Statusbar"
    '
    'umViewRulerbar
    '
    Me.umViewRulerbar.CommandType = Janus.Windows.UI.CommandBars.CommandType.ToggleButton
    Me.umViewRulerbar.Key = "ViewRulerbar"
    Me.umViewRulerbar.Name = "umViewRulerbar"
    Me.umViewRulerbar.Text = "&Ruler"
    '
    'umViewZoomMenu
    '
    Me.umViewZoomMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umViewZoom251, Me.umViewZoom501, Me.umViewZoom751, Me.umViewZoom1001, Me.umViewZoom1501, Me.umViewZoom2001, Me.umViewZoom3001, Me.Separator13, Me.umViewZoomPageWidth1, Me.umViewZoomWholePage1})
    Me.umViewZoomMenu.Key = "ViewZoomMenu"
    Me.umViewZoomMenu.Name = "umViewZoomMenu"
    Me.umViewZoomMenu.Text = "&Zoom"
    '
    'umViewZoom251
    '
    Me.umViewZoom251.Key = "ViewZoom25"
    Me.umViewZoom251.Name = "umViewZoom251"
    '
    'umViewZoom501
    '
    Me.umViewZoom501.Key = "ViewZoom50"
    Me.umViewZoom501.Name = "umViewZoom501"
    '
    'umViewZoom751
    '
    Me.umViewZoom751.Key = "ViewZoom75"
    Me.umViewZoom751.Name = "umViewZoom751"
    '
    'umViewZoom1001
    '
    Me.umViewZoom1001.Key = "ViewZoom100"
    Me.umViewZoom1001.Name = "umViewZoom1001"
    '
    'umViewZoom1501
    '
    Me.umViewZoom1501.Key = "ViewZoom150"
    Me.umViewZoom1501.Name = "umViewZoom1501"
    '
    'umViewZoom2001
    '
    Me.umViewZoom2001.Key = "ViewZoom200"
    Me.umViewZoom2001.Name = "umViewZoom2001"
    '
    'umViewZoom3001
    '
    Me.umViewZoom3001.Key = "ViewZoom300"
    Me.umViewZoom3001.Name = "umViewZoom3001"
    '
    'Separator13
    '
    Me.Separator13.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator13.Key = "Separator"
    Me.Separator13.Name = "Separator13"
    '
    'umViewZoomPageWidth1
    '
    Me.umViewZoomPageWidth1.Key = "ViewZoomPageWidth"
    Me.umViewZoomPageWidth1.Name = "umViewZoomPageWidth1"
    '
    'umViewZoomWholePage1
    '
    Me.umViewZoomWholePage1.Key = "ViewZoomWholePage"
    Me.umViewZoomWholePage1.Name = "umViewZoomWholePage1"
    '
    'umViewZoom25
    '
    Me.umViewZoom25.Key = "ViewZoom25"
    Me.umViewZoom25.Name = "umViewZoom25"
    Me.umViewZoom25.Text = "25%"
    '
    'umViewZoom50
    '
    Me.umViewZoom50.Key = "ViewZoom50"
    Me.umViewZoom50.Name = "umViewZoom50"
    Me.umViewZoom50.Text = "50%"
    '
    'umViewZoom75
    '
    Me.umViewZoom75.Key = "ViewZoom75"
    Me.umViewZoom75.Name = "umViewZoom75"
    Me.umViewZoom75.Text = "75%"
    '
    'umViewZoom100
    '
    Me.umViewZoom100.Key = "ViewZoom100"
    Me.umViewZoom100.Name = "umViewZoom100"
    Me.umViewZoom100.Text = "100%"
    '
    'umViewZoom150
    '
    Me.umViewZoom150.Key = "ViewZoom150"
    Me.umViewZoom150.Name = "umViewZoom150"
    Me.umViewZoom150.Text = "150%"
    '
    'umViewZoom200
    '
    Me.umViewZoom200.Key = "ViewZoom200"
    Me.umViewZoom200.Name = "umViewZoom200"
    Me.umViewZoom200.Text = "200%"
    '
    'umViewZoom300
    '
    Me.umViewZoom300.Key = "ViewZoom300"
    Me.umViewZoom300.Name = "umViewZoom300"
    Me.umViewZoom300.Text = "300%"
    '
    'umViewZoomPageWidth
    '
    Me.umViewZoomPageWidth.IsEditableControl = Janus.Windows.UI.InheritableBoolean.[True]
    Me.umViewZoomPageWidth.Key = "ViewZoomPageWidth"
    Me.umViewZoomPageWidth.Name = "umViewZoomPageWidth"
    Me.umViewZoomPageWidth.Text = "&Page Width"
    '
    'umViewZoomWholePage
    '
    Me.umViewZoomWholePage.Key = "ViewZoomWholePage"
    Me.umViewZoomWholePage.Name = "umViewZoomWholePage"
    Me.umViewZoomWholePage.Text = "&Whole Page"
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
    Me.umInsertAutoTextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umInsertAutoTextAuto31, Me.umInsertAutoTextAuto11, Me.umInsertAutoTextAuto21, Me.Separator17, Me.umInsertAutoTextAuto41, Me.Separator18, Me.umInsertAutoTextAuto51, Me.umInsertAutoTextAuto61})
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
    'Separator17
    '
    Me.Separator17.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator17.Key = "Separator"
    Me.Separator17.Name = "Separator17"
    '
    'umInsertAutoTextAuto41
    '
    Me.umInsertAutoTextAuto41.Key = "InsertAutoTextAuto4"
    Me.umInsertAutoTextAuto41.Name = "umInsertAutoTextAuto41"
    '
    'Separator18
    '
    Me.Separator18.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator18.Key = "Separator"
    Me.Separator18.Name = "Separator18"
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
    'umFormatTabs
    '
    Me.umFormatTabs.Key = "FormatTabs"
    Me.umFormatTabs.Name = "umFormatTabs"
    Me.umFormatTabs.Text = "&Tabs..."
    '
    'umFormatHeadersFooters
    '
    Me.umFormatHeadersFooters.Key = "FormatHeadersFooters"
    Me.umFormatHeadersFooters.Name = "umFormatHeadersFooters"
    Me.umFormatHeadersFooters.Text = "&Headers && Footers..."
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
    Me.umFormatListStyleMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatListStyleAttributes1, Me.Separator21, Me.umFormatListStyleIncreaseLevel1, Me.umFormatListStyleDecreaseLevel1, Me.Separator22, Me.umFormatListStyleFormat11, Me.umFormatListStyleFormat21, Me.umFormatListStyleFormat31, Me.umFormatListStyleFormat41, Me.umFormatListStyleFormat51, Me.umFormatListStyleFormat61})
    Me.umFormatListStyleMenu.Key = "FormatListStyleMenu"
    Me.umFormatListStyleMenu.Name = "umFormatListStyleMenu"
    Me.umFormatListStyleMenu.Text = "Bullets && &Numbering"
    '
    'umFormatListStyleAttributes1
    '
    Me.umFormatListStyleAttributes1.Key = "FormatListStyleAttributes"
    Me.umFormatListStyleAttributes1.Name = "umFormatListStyleAttributes1"
    '
    'Separator21
    '
    Me.Separator21.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator21.Key = "Separator"
    Me.Separator21.Name = "Separator21"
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
    'Separator22
    '
    Me.Separator22.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator22.Key = "Separator"
    Me.Separator22.Name = "Separator22"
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
    Me.umTableGridLines.CommandType = Janus.Windows.UI.CommandBars.CommandType.ToggleButton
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
    'umHeaderFooterPrevious
    '
    Me.umHeaderFooterPrevious.ImageIndex = 16
    Me.umHeaderFooterPrevious.Key = "HeaderFooterPrevious"
    Me.umHeaderFooterPrevious.Name = "umHeaderFooterPrevious"
    Me.umHeaderFooterPrevious.Text = "&Previous Header/Footer"
    '
    'umHeaderFooterNext
    '
    Me.umHeaderFooterNext.ImageIndex = 17
    Me.umHeaderFooterNext.Key = "HeaderFooterNext"
    Me.umHeaderFooterNext.Name = "umHeaderFooterNext"
    Me.umHeaderFooterNext.Text = "&Next Header/Footer"
    '
    'umHeaderFooterSwitch
    '
    Me.umHeaderFooterSwitch.ImageIndex = 15
    Me.umHeaderFooterSwitch.Key = "HeaderFooterSwitch"
    Me.umHeaderFooterSwitch.Name = "umHeaderFooterSwitch"
    Me.umHeaderFooterSwitch.Text = "&Switch Between Header/Footer"
    '
    'umHeaderFooterClose
    '
    Me.umHeaderFooterClose.Key = "HeaderFooterClose"
    Me.umHeaderFooterClose.Name = "umHeaderFooterClose"
    Me.umHeaderFooterClose.Text = "Close"
    '
    'umToolsThesaurusCheck
    '
    Me.umToolsThesaurusCheck.Key = "ToolsThesuarusCheck"
    Me.umToolsThesaurusCheck.Name = "umToolsThesaurusCheck"
    Me.umToolsThesaurusCheck.Text = "&Thesaurus..."
    '
    'TextFormatContextMenu
    '
    Me.TextFormatContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umFormatCharacter2, Me.umFormatParagraph2, Me.Separator34, Me.umFormatListStyleMenu2, Me.Separator35, Me.umFormatTextColor2, Me.umFormatTextHighlightColor2})
    Me.TextFormatContextMenu.Key = "TextFormatContextMenu"
    Me.TextFormatContextMenu.Name = "TextFormatContextMenu"
    Me.TextFormatContextMenu.Text = "Format"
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
    'Separator34
    '
    Me.Separator34.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator34.Key = "Separator"
    Me.Separator34.Name = "Separator34"
    '
    'umFormatListStyleMenu2
    '
    Me.umFormatListStyleMenu2.Key = "FormatListStyleMenu"
    Me.umFormatListStyleMenu2.Name = "umFormatListStyleMenu2"
    '
    'Separator35
    '
    Me.Separator35.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator35.Key = "Separator"
    Me.Separator35.Name = "Separator35"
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
    'umSaveDocAsTemplate
    '
    Me.umSaveDocAsTemplate.Key = "SaveDocAsTemplate"
    Me.umSaveDocAsTemplate.Name = "umSaveDocAsTemplate"
    Me.umSaveDocAsTemplate.Text = "Save As Template..."
    '
    'umFileNewDocument
    '
    Me.umFileNewDocument.ImageIndex = 26
    Me.umFileNewDocument.Key = "FileNewDocument"
    Me.umFileNewDocument.Name = "umFileNewDocument"
    Me.umFileNewDocument.Shortcut = System.Windows.Forms.Shortcut.CtrlN
    Me.umFileNewDocument.Text = "&New Document"
    '
    'umFileNewTemplate
    '
    Me.umFileNewTemplate.ImageIndex = 27
    Me.umFileNewTemplate.Key = "FileNewTemplate"
    Me.umFileNewTemplate.Name = "umFileNewTemplate"
    Me.umFileNewTemplate.Text = "New Template"
    '
    'umFileOpenDocument
    '
    Me.umFileOpenDocument.ImageIndex = 28
    Me.umFileOpenDocument.Key = "FileOpenDocument"
    Me.umFileOpenDocument.Name = "umFileOpenDocument"
    Me.umFileOpenDocument.Shortcut = System.Windows.Forms.Shortcut.CtrlO
    Me.umFileOpenDocument.Text = "&Open Document..."
    '
    'umFileOpenTemplate
    '
    Me.umFileOpenTemplate.ImageIndex = 29
    Me.umFileOpenTemplate.Key = "FileOpenTemplate"
    Me.umFileOpenTemplate.Name = "umFileOpenTemplate"
    Me.umFileOpenTemplate.Text = "Open Template..."
    '
    'umcText
    '
    Me.umcText.CommandManager = Me.ucFormCommandManager
    Me.umcText.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umTextFormatContextMenu, Me.Separator36, Me.umEditUndo3, Me.umEditRedo3, Me.Separator37, Me.umEditCut3, Me.umEditCopy3, Me.umEditPaste3, Me.umEditDelete2, Me.Separator38, Me.umEditSelectAll2})
    Me.umcText.Key = "Text Context Menu"
    '
    'umTextFormatContextMenu
    '
    Me.umTextFormatContextMenu.Key = "TextFormatContextMenu"
    Me.umTextFormatContextMenu.Name = "umTextFormatContextMenu"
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
    Me.umcTextFrame.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.umEditUndo5, Me.umEditRedo5, Me.Separator42, Me.umEditCut5, Me.umEditCopy5, Me.umEditPaste5, Me.umEditDelete4, Me.Separator43, Me.umEditSelectAll14})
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
    'umEditSelectAll14
    '
    Me.umEditSelectAll14.Key = "EditSelectAll"
    Me.umEditSelectAll14.Name = "umEditSelectAll14"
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
    Me.LeftRebar1.TabIndex = 0
    '
    'RightRebar1
    '
    Me.RightRebar1.CommandManager = Me.ucFormCommandManager
    Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
    Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
    Me.RightRebar1.Name = "RightRebar1"
    Me.RightRebar1.TabIndex = 0
    '
    'TopRebar1
    '
    Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.umMainMenu, Me.umMainToolbar, Me.umFormatToolbar})
    Me.TopRebar1.CommandManager = Me.ucFormCommandManager
    Me.TopRebar1.Controls.Add(Me.umMainMenu)
    Me.TopRebar1.Controls.Add(Me.umMainToolbar)
    Me.TopRebar1.Controls.Add(Me.umFormatToolbar)
    Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
    Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
    Me.TopRebar1.Name = "TopRebar1"
    Me.TopRebar1.Size = New System.Drawing.Size(1016, 76)
    Me.TopRebar1.TabIndex = 8
    '
    'ucFormPanelManager
    '
    Me.ucFormPanelManager.AllowPanelDrag = False
    Me.ucFormPanelManager.AllowPanelDrop = False
    Me.ucFormPanelManager.ContainerControl = Me
    Me.ucFormPanelManager.DefaultPanelSettings.UseActiveCaptionStyle = False
    Me.ucFormPanelManager.UseThemes = False
    Me.ucFormPanelManager.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
    Me.uxTemplatePanel.Id = New System.Guid("5613e5ac-2eb4-4b68-ac52-706629912c94")
    Me.ucFormPanelManager.Panels.Add(Me.uxTemplatePanel)
    Me.uxDocumentPanel.Id = New System.Guid("5aa1ac07-5108-4dfb-9292-0dca197f8b07")
    Me.ucFormPanelManager.Panels.Add(Me.uxDocumentPanel)
    Me.ucFormPanelManager.BeginPanelInfo()
    Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("5aa1ac07-5108-4dfb-9292-0dca197f8b07"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(756, 565), True)
    Me.ucFormPanelManager.AddDockPanelInfo(New System.Guid("5613e5ac-2eb4-4b68-ac52-706629912c94"), Janus.Windows.UI.Dock.PanelDockStyle.Right, New System.Drawing.Size(254, 565), True)
    Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("60330618-ba75-4289-80f8-b91ec746f803"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
    Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("5aa1ac07-5108-4dfb-9292-0dca197f8b07"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
    Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("e4e22d63-b77b-474c-ba6b-f23b7117fdea"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
    Me.ucFormPanelManager.AddFloatingPanelInfo(New System.Guid("5613e5ac-2eb4-4b68-ac52-706629912c94"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
    Me.ucFormPanelManager.EndPanelInfo()
    '
    'uxTemplatePanel
    '
    Me.uxTemplatePanel.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
    Me.uxTemplatePanel.InnerContainer = Me.uxTemplatePanelContainer
    Me.uxTemplatePanel.Location = New System.Drawing.Point(759, 79)
    Me.uxTemplatePanel.MinimumSize = New System.Drawing.Size(250, -1)
    Me.uxTemplatePanel.Name = "uxTemplatePanel"
    Me.uxTemplatePanel.Size = New System.Drawing.Size(254, 565)
    Me.uxTemplatePanel.TabIndex = 4
    Me.uxTemplatePanel.Text = "Template Information"
    '
    'uxTemplatePanelContainer
    '
    Me.uxTemplatePanelContainer.Controls.Add(Me.uxTemplateExplorerbar)
    Me.uxTemplatePanelContainer.Location = New System.Drawing.Point(5, 23)
    Me.uxTemplatePanelContainer.Name = "uxTemplatePanelContainer"
    Me.uxTemplatePanelContainer.Size = New System.Drawing.Size(248, 541)
    Me.uxTemplatePanelContainer.TabIndex = 0
    '
    'uxTemplateExplorerbar
    '
    Me.uxTemplateExplorerbar.BackgroundFormatStyle.BackColor = System.Drawing.SystemColors.Control
    Me.uxTemplateExplorerbar.BackgroundFormatStyle.BackColorGradient = System.Drawing.SystemColors.ControlLight
    Me.uxTemplateExplorerbar.BackgroundFormatStyle.BackgroundGradientMode = Janus.Windows.ExplorerBar.BackgroundGradientMode.Vertical
    Me.uxTemplateExplorerbar.Controls.Add(Me.uxTIDatabaseContainer)
    Me.uxTemplateExplorerbar.Controls.Add(Me.uxTISectionsContainer)
    Me.uxTemplateExplorerbar.Controls.Add(Me.uxTIFieldsContainer)
    Me.uxTemplateExplorerbar.Controls.Add(Me.uxTIPreviewContainer)
    Me.uxTemplateExplorerbar.Dock = System.Windows.Forms.DockStyle.Fill
    uxTIDatabaseGroup.Container = True
    uxTIDatabaseGroup.ContainerControl = Me.uxTIDatabaseContainer
    uxTIDatabaseGroup.ContainerHeight = 31
    uxTIDatabaseGroup.Key = "Database"
    uxTIDatabaseGroup.SpecialGroup = True
    uxTIDatabaseGroup.Text = "Selected Database"
    uxTIPreviewGroup.Container = True
    uxTIPreviewGroup.ContainerControl = Me.uxTIPreviewContainer
    uxTIPreviewGroup.ContainerHeight = 248
    uxTIPreviewGroup.Key = "Preview"
    uxTIPreviewGroup.Text = "Preview Data"
    uxTISectionsGroup.Container = True
    uxTISectionsGroup.ContainerControl = Me.uxTISectionsContainer
    uxTISectionsGroup.ContainerHeight = 301
    uxTISectionsGroup.Expanded = False
    uxTISectionsGroup.Key = "Sections"
    uxTISectionsGroup.Text = "Available Sections"
    uxTIFieldsGroup.Container = True
    uxTIFieldsGroup.ContainerControl = Me.uxTIFieldsContainer
    uxTIFieldsGroup.ContainerHeight = 301
    uxTIFieldsGroup.Expanded = False
    uxTIFieldsGroup.Key = "Fields"
    uxTIFieldsGroup.Text = "Available Fields"
    Me.uxTemplateExplorerbar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {uxTIDatabaseGroup, uxTIPreviewGroup, uxTISectionsGroup, uxTIFieldsGroup})
    Me.uxTemplateExplorerbar.GroupsFormatStyle.BackColor = System.Drawing.SystemColors.InactiveCaption
    Me.uxTemplateExplorerbar.GroupsFormatStyle.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
    Me.uxTemplateExplorerbar.HoverItemFormatStyle.FontUnderline = Janus.Windows.ExplorerBar.TriState.[True]
    Me.uxTemplateExplorerbar.Location = New System.Drawing.Point(0, 0)
    Me.uxTemplateExplorerbar.Name = "uxTemplateExplorerbar"
    Me.uxTemplateExplorerbar.Size = New System.Drawing.Size(248, 541)
    Me.uxTemplateExplorerbar.TabIndex = 0
    Me.uxTemplateExplorerbar.Text = "ExplorerBar1"
    Me.uxTemplateExplorerbar.ThemedAreas = Janus.Windows.ExplorerBar.ThemedArea.ChildrenArea
    '
    'uxDocumentPanel
    '
    Me.uxDocumentPanel.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
    Me.uxDocumentPanel.InnerContainer = Me.uxDocumentPanelContainer
    Me.uxDocumentPanel.Location = New System.Drawing.Point(3, 79)
    Me.uxDocumentPanel.Name = "uxDocumentPanel"
    Me.uxDocumentPanel.Size = New System.Drawing.Size(756, 565)
    Me.uxDocumentPanel.TabIndex = 4
    '
    'uxDocumentPanelContainer
    '
    Me.uxDocumentPanelContainer.Controls.Add(Me.uxTXButtonbar)
    Me.uxDocumentPanelContainer.Controls.Add(Me.uxTextControl)
    Me.uxDocumentPanelContainer.Controls.Add(Me.uxTXRulerbar)
    Me.uxDocumentPanelContainer.Location = New System.Drawing.Point(1, 1)
    Me.uxDocumentPanelContainer.Name = "uxDocumentPanelContainer"
    Me.uxDocumentPanelContainer.Size = New System.Drawing.Size(754, 563)
    Me.uxDocumentPanelContainer.TabIndex = 0
    '
    'uxTextControl
    '
    Me.uxTextControl.AllowDrop = True
    Me.uxTextControl.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uxTextControl.Font = New System.Drawing.Font("Arial", 10.0!)
    Me.uxTextControl.FormatListStyle = TXTextControl.ListStyle.None
    Me.uxTextControl.Location = New System.Drawing.Point(0, 25)
    Me.uxTextControl.Name = "uxTextControl"
    Me.uxTextControl.ShowDatabaseFields = True
    Me.uxTextControl.ShowDatabaseSections = True
    Me.uxTextControl.Size = New System.Drawing.Size(754, 538)
    Me.uxTextControl.TabIndex = 7
    Me.uxTextControl.ViewMode = TXTextControl.ViewMode.PageView
    '
    'uxTXRulerbar
    '
    Me.uxTXRulerbar.Dock = System.Windows.Forms.DockStyle.Top
    Me.uxTXRulerbar.Location = New System.Drawing.Point(0, 0)
    Me.uxTXRulerbar.Name = "uxTXRulerbar"
    Me.uxTXRulerbar.Size = New System.Drawing.Size(754, 25)
    Me.uxTXRulerbar.TabIndex = 8
    Me.uxTXRulerbar.Text = "Document Ruler"
    '
    'uxDatabasePanel
    '
    Me.uxDatabasePanel.InnerContainer = Me.uxDatabasePanelContainer
    Me.uxDatabasePanel.Location = New System.Drawing.Point(4, 0)
    Me.uxDatabasePanel.Name = "uxDatabasePanel"
    Me.uxDatabasePanel.Size = New System.Drawing.Size(196, 612)
    Me.uxDatabasePanel.TabIndex = 4
    Me.uxDatabasePanel.Text = "Database Information"
    '
    'uxDatabasePanelContainer
    '
    Me.uxDatabasePanelContainer.Location = New System.Drawing.Point(0, 0)
    Me.uxDatabasePanelContainer.Name = "uxDatabasePanelContainer"
    Me.uxDatabasePanelContainer.Size = New System.Drawing.Size(196, 612)
    Me.uxDatabasePanelContainer.TabIndex = 0
    '
    'uxStatusbar
    '
    Me.uxStatusbar.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.uxStatusbar.Location = New System.Drawing.Point(0, 647)
    Me.uxStatusbar.Name = "uxStatusbar"
    Me.uxStatusbar.Size = New System.Drawing.Size(1016, 19)
    Me.uxStatusbar.TabIndex = 13
    '
    'umFileTemplateManager
    '
    Me.umFileTemplateManager.Key = "FileTemplateManager"
    Me.umFileTemplateManager.Name = "umFileTemplateManager"
    Me.umFileTemplateManager.Text = "&Template Manager..."
    '
    'umFileTemplateManager1
    '
    Me.umFileTemplateManager1.Key = "FileTemplateManager"
    Me.umFileTemplateManager1.Name = "umFileTemplateManager1"
    '
    'Separator48
    '
    Me.Separator48.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
    Me.Separator48.Key = "Separator"
    Me.Separator48.Name = "Separator48"
    '
    'DocumentForm
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(1016, 666)
    Me.Controls.Add(Me.uxDocumentPanel)
    Me.Controls.Add(Me.uxTemplatePanel)
    Me.Controls.Add(Me.uxStatusbar)
    Me.Controls.Add(Me.TopRebar1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "DocumentForm"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "(untitled)"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.uxTIDatabaseContainer.ResumeLayout(False)
    CType(Me.ucDatabaseDataset, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTIPreviewContainer.ResumeLayout(False)
    CType(Me.uxTIInvoiceGroup, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTIInvoiceGroup.ResumeLayout(False)
    Me.uxTIPreviewDialogResult.ResumeLayout(False)
    CType(Me.uxTIContactsGroup, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTIContactsGroup.ResumeLayout(False)
    CType(Me.uxTIProjectsGroup, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTIProjectsGroup.ResumeLayout(False)
    Me.uxTISectionsContainer.ResumeLayout(False)
    CType(Me.uxTISections, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTISectionDialogResult.ResumeLayout(False)
    Me.uxTIFieldsContainer.ResumeLayout(False)
    CType(Me.uxTIFields, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTIFieldDialogResult.ResumeLayout(False)
    CType(Me.ucFormCommandManager, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umMainMenu, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umMainToolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umFormatToolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umHeaderFooterToolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umcText, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umcImage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umcTextFrame, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.umcTable, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TopRebar1.ResumeLayout(False)
    CType(Me.ucFormPanelManager, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxTemplatePanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTemplatePanel.ResumeLayout(False)
    Me.uxTemplatePanelContainer.ResumeLayout(False)
    CType(Me.uxTemplateExplorerbar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTemplateExplorerbar.ResumeLayout(False)
    CType(Me.uxDocumentPanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxDocumentPanel.ResumeLayout(False)
    Me.uxDocumentPanelContainer.ResumeLayout(False)
    CType(Me.uxDatabasePanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxDatabasePanel.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

#End Region
End Class
