Partial Class DocumentForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents umFileNewDocument As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileNewTemplate As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileOpenDocument As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileOpenTemplate As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileNewDocument1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileNewTemplate1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileOpenDocument1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileOpenTemplate1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileNewDocument2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileOpenDocument2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileTemplateManager As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFileTemplateManager1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator48 As Janus.Windows.UI.CommandBars.UICommand
End Class
