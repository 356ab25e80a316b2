' Declares the fields of a Windows Forms user control that hosts a Janus command-bar interface: a
' command manager, a main menu bar, a main toolbar, four rebars for the top, bottom, left and
' right edges, and the individual commands and separators placed on them. Every control field is
' declared WithEvents, so any handler with a Handles clause on one of them is wired to whichever
' instance that field currently holds. A DatabaseDataset field sits beside the command fields.
' Four private fields keep a database path and three integer identifiers as the control's own
' per-instance state.
Partial Public Class SectionEditorControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each separator is a distinct UICommand instance. Their numbers are neither contiguous nor
    ''' ordered here (38, 37, 36, then 39), so find a separator by its name rather than by its
    ''' position in this list.
    ''' </summary>
    Friend WithEvents Separator38 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator37 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator36 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Command fields ending in 1 are UICommand objects of their own. Assigning a new instance to
    ''' any WithEvents field unhooks Handles-clause handlers from the old object and hooks them to
    ''' the new one, so replace these only where that rewiring is wanted.
    ''' </summary>
    Friend WithEvents umFormatTextHighlightColor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertTextFrame1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator39 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator40 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator41 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsThesuarusCheck1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator42 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator43 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator44 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator45 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' This is the only component field here that is not from the Janus library. Because it is
    ''' WithEvents, an event it raises can be handled by a method declared with Handles
    ''' ucDatabaseDataset and the event name.
    ''' </summary>
    Friend WithEvents ucDatabaseDataset As DatabaseDataset
    Friend WithEvents Separator46 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator47 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The command manager comes from the same Janus command-bar library as the UICommandBar and
    ''' UIRebar fields declared after it.
    ''' </summary>
    Friend WithEvents ucFormCommandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents umMainMenu As Janus.Windows.UI.CommandBars.UICommandBar
    ''' <summary>
    ''' There is one rebar for each edge of the control. Each one is a field of its own whether or
    ''' not a command bar is docked on that edge.
    ''' </summary>
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents umMainToolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    ''' <summary>
    ''' These are the top-level menu commands. The commands for their items are separate fields, and
    ''' the declaration order is not grouped by menu.
    ''' </summary>
    Friend WithEvents umEditMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator29 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator30 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator31 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator32 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator33 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator34 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator35 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsSpellCheck1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatTextColor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator26 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator25 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator11 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator12 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditUndo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditRedo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatImage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditCut1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditCopy1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditPaste1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditDelete1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatStyles1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator24 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator23 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditSelectAll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditFind1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatParagraph1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umEditFindReplace1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatCharacter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator14 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator15 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator16 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator22 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator18 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator21 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertFile1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertImage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertField1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator19 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertPageBreak1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextMenu1 As Janus.Windows.UI.CommandBars.UICommand

    ''' <summary>
    ''' This is a container that components can be added to so they can be disposed together. It
    ''' stays Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The String starts as Nothing and each Integer starts at 0, so a 0 or Nothing in these fields
    ''' can mean the value was never set.
    ''' </summary>
    Private _DatabasePath As String
    Private _ProjectSystemID As Integer
    Private _InvoiceID As Integer
    Private _ContactID As Integer

End Class
