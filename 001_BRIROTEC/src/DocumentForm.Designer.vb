Partial Class DocumentForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents uxTXButtonbar As TXTextControl.ButtonBar

    Friend WithEvents ucFormCommandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents umMainMenu As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents umMainToolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents umFileMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatToolbarItem As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents umEditMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umDatabaseMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileSave1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileSave2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileSave As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ucSmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents umFileMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umDatabaseMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatToolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents umFormatToolbarItem1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePrintPreview As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePrint As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileSaveAs As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileExportPDF As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePageSetup As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileClose As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileSaveAs1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileExportPDF1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePrintPreview1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePrint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePageSetup1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileClose1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePrintPreview2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFilePrint2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditUndo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditRedo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditCut As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditCopy As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditPaste As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditDelete As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditSelectAll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditFind As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditFindReplace As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewPageLayout As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewHeadersFooters As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewStatusbar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewRulerbar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewZoomMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewZoom25 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewZoom50 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewZoom75 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewZoom100 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewZoom150 As Janus.Windows.UI.CommandBars.UICommand
End Class
