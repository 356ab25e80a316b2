Partial Public Class SectionEditorControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uxRulerbar As TXTextControl.RulerBar
    Friend WithEvents TopRebar17 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar17 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar17 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents umPageSize As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PageSizeLabel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umPageSizeLabel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umPageSize1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TopRebar18 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar18 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar18 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar19 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar19 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar19 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar20 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar20 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar20 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar21 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar21 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar21 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar22 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar22 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar22 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents uxPageWidth As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents TopRebar23 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar23 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar23 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar24 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar24 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar24 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar25 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar25 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar25 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar26 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar26 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar26 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar27 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar27 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar27 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents ucSmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents uxTXButtonbar As TXTextControl.ButtonBar
End Class
