Partial Friend Class DocumentForm
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each WithEvents field is a property under the hood. Assigning a new object moves every
    ''' Handles-clause handler from the old object to the new one, and assigning Nothing detaches
    ''' them all. Removing WithEvents breaks the compile of any Handles clause that names the field.
    ''' </summary>
    Friend WithEvents umFormatListStyleFormat51 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The fields from here to the end are Friend, so any code in the same assembly, not only this
    ''' class, can read them or assign new objects to them. Until something assigns an object, each
    ''' field holds Nothing, and using a member through it raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents umFormatListStyleFormat41 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat31 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat21 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat11 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Separators are declared with the same UICommand type as the commands around them, so they
    ''' expose the same events and members; nothing in the declared type tells a separator apart
    ''' from a command.
    ''' </summary>
    Friend WithEvents Separator22 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleDecreaseLevel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleIncreaseLevel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator21 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleAttributes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatCharacter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents uxTIDatabaseContainer As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    ''' <summary>
    ''' umFormatParagraph1 here and umFormatParagraph further down are two separate fields holding
    ''' two separate objects. A Handles clause names one field's event, so a handler written for one
    ''' does not run for the other unless both are listed in the same Handles clause, separated by
    ''' commas.
    ''' </summary>
    Friend WithEvents umFormatParagraph1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatTabs1 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' uxTemplateExplorerbar is typed as ExplorerBar itself, while uxTIDatabaseContainer,
    ''' uxTIPreviewContainer and uxTISectionsContainer are ExplorerBarContainerControl fields; each
    ''' is its own object with its own handlers.
    ''' </summary>
    Friend WithEvents uxTemplateExplorerbar As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents umFormatListStyleFormat4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator23 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatHeadersFooters1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator24 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatStyles1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatImage1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator25 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator26 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatTextColor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsSpellCheck As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsSpellCheck1 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The table commands appear both as base names and as names with a trailing 1, such as
    ''' umTableInsertMenu and umTableInsertMenu1. Renaming either field breaks every Handles clause
    ''' and every reference that still uses the old name, because the compiler binds them by name.
    ''' </summary>
    Friend WithEvents umTableInsertMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleDecreaseLevel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertTable As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteTable As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteRows As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteColumns As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectTable As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectRow As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectCell As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertRows As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertColumns As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertTable1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertRows1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertColumns1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleIncreaseLevel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteTable1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteRows1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteColumns1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectTable1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectRow1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectCell1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableInsertMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableDeleteMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableSelectMenu1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableGridLines As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableProperties As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator27 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleAttributes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator28 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableGridLines1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umTableProperties1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umViewNormalLayout As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' umHeaderFooterToolbar is the only UICommandBar field; the header and footer commands
    ''' declared next to it are separate UICommand fields, so assigning a new bar object does not
    ''' replace those commands or detach their handlers.
    ''' </summary>
    Friend WithEvents umHeaderFooterToolbar As Janus.Windows.UI.CommandBars.UICommandBar
    ''' <summary>
    ''' The numbered autotext commands come in pairs as well: umInsertAutoTextAuto7 here and
    ''' umInsertAutoTextAuto71 further down are different fields, so a handler for one must name the
    ''' other too if both should trigger it.
    ''' </summary>
    Friend WithEvents umInsertAutoTextAuto7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto9 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterPrevious As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterNext As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterSwitch As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterClose As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleMenu As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterSwitch1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterPrevious1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterNext1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umHeaderFooterClose1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertTextFrame1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertTextFrame As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatTextHighlightColor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatTextHighlightColor As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsDocumentStatistics1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsDocumentStatistics As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' This is the one field typed BRIROTECTextControl rather than a stock TX Text Control type.
    ''' Code that reaches the editor through this field gets that type's members.
    ''' </summary>
    Friend WithEvents uxTextControl As BRIROTECTextControl
    ''' <summary>
    ''' uxTXRulerbar is typed as the stock TX Text Control RulerBar, unlike the editor field above
    ''' it, and holds an object separate from uxTextControl; reassigning one field leaves the other
    ''' and its handlers untouched.
    ''' </summary>
    Friend WithEvents uxTXRulerbar As TXTextControl.RulerBar
    Friend WithEvents umFormatTextColor As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsSpellCheck2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsThesaurusCheck1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umToolsThesaurusCheck As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The three docking panels each pair a UIPanel field with a UIPanelInnerContainer field, for
    ''' document, database and template. The panel and its inner container are separate fields, so
    ''' replacing one moves only that field's Handles handlers.
    ''' </summary>
    Friend WithEvents uxDocumentPanel As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uxDocumentPanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxDatabasePanel As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uxDatabasePanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTemplatePanel As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uxTemplatePanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uxTIPreviewContainer As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    ''' <summary>
    ''' uxTIPreviewDialogResult, uxTIShowData, uxTIFilterContacts and uxTIShowFieldNames are the
    ''' standard Windows Forms controls among these fields; their events are the
    ''' System.Windows.Forms ones, such as Click and CheckedChanged, not the Janus command events.
    ''' </summary>
    Friend WithEvents uxTIPreviewDialogResult As System.Windows.Forms.Panel
    Friend WithEvents uxTIShowData As System.Windows.Forms.Button
    Friend WithEvents umFormatTextBox As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents uxTIContactsGroup As Janus.Windows.EditControls.UIGroupBox
    ''' <summary>
    ''' uxTIContact and uxTIProject are GridEX MultiColumnCombo fields, while uxTIDatabase is a
    ''' UIComboBox from the EditControls namespace; code written against one combo type cannot be
    ''' moved to the other without checking that the members and events it uses exist there.
    ''' </summary>
    Friend WithEvents uxTIContact As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents uxTIFilterContacts As System.Windows.Forms.CheckBox
    Friend WithEvents uxTIProjectsGroup As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents uxTIShowFieldNames As System.Windows.Forms.CheckBox
    Friend WithEvents uxTISectionsContainer As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents umFormatImage As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' ucFormPanelManager is the only UIPanelManager field, and the UIPanel fields above are
    ''' separate objects from it; each panel keeps its own Handles handlers when the manager field
    ''' is reassigned.
    ''' </summary>
    Friend WithEvents ucFormPanelManager As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents umFormatStyles As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatHeadersFooters As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatTabs As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatParagraph As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Separator29 through Separator33 continue the numbering of Separator21 through Separator28
    ''' above; the numbers exist only in the field names and impose no order that the compiler
    ''' checks.
    ''' </summary>
    Friend WithEvents Separator29 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator30 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator31 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator32 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator33 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextMenu2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto32 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto71 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto81 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umInsertAutoTextAuto91 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents umFormatListStyleFormat61 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' uxTIDatabase sits among the uxTI fields but is the only UIComboBox of them; a Handles clause
    ''' for it must use events of that type, not those of the MultiColumnCombo fields.
    ''' </summary>
    Friend WithEvents uxTIDatabase As Janus.Windows.EditControls.UIComboBox
    ''' <summary>
    ''' Because the dataset is WithEvents, its events can be handled here with Handles clauses, just
    ''' like those of the visual controls.
    ''' </summary>
    Friend WithEvents ucDatabaseDataset As DatabaseDataset
    ''' <summary>
    ''' The order in which these fields are declared has no effect on event wiring; each field's
    ''' Handles handlers attach at the moment an object is assigned to that field, whatever its
    ''' place in the list.
    ''' </summary>
    Friend WithEvents uxTIProject As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    ''' <summary>
    ''' Only this field is Private and not WithEvents. It cannot be reached from outside the class,
    ''' and no Handles clause can name it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
End Class
