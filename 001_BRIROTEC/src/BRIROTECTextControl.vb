Imports TXTextControl
Imports System.Drawing.Printing
Imports System.Text
Imports System.Globalization
Imports Keyoti.RapidSpell
Imports Keyoti.Thesaurus.Windows
Imports System.ComponentModel


''' <summary>
''' A Windows Forms text editor built on the TX Text Control TextControl that adds document and
''' template file handling, header and footer navigation, table and list helpers, spell and
''' thesaurus checking, and database merge placeholders. Document state lives in a small set of
''' private flags plus the LoadSettings of the last load. The new, open, save and merge methods
''' rewrite those flags together, and the overridden event handlers keep them current. Errors inside
''' methods wrapped in Try are raised through ErrorOccurred rather than thrown, so such a method
''' then returns its type's default value.
''' </summary>
Class BRIROTECTextControl
    Inherits TextControl

#Region " Private Enum, Structures, etc. "

    '*** spell checkers for the TX Text Control
    Private WithEvents _SpellCheck As Keyoti.RapidSpell.RapidSpellDialog
    ''' <summary>
    ''' Both checkers work through the single RapidSpell adapter created in the constructor. The
    ''' as-you-type checker is bound to the adapter as its text component, and the dialog checker
    ''' runs on demand from SpellCheck.
    ''' </summary>
    Private WithEvents _SpellCheckAsYouType As Keyoti.RapidSpell.RapidSpellAsYouType

    '*** adapter for the TX Text Control, allowing RapidSpell to spell check TX
    Private _SpellCheckTXTextControlAdapter As Keyoti.RapidSpell.TXTextControlAdapter
    ''' <summary>
    ''' The thesaurus uses its own adapter over this control. ThesaurusCheck shows its dialog only
    ''' when exactly one word is selected.
    ''' </summary>
    Private _ThesaurusCheckTXTextControlAdapter As Keyoti.Thesaurus.Windows.ThesaurusTXAdapter
    Private _ThesaurusCheck As Keyoti.Thesaurus.Windows.Thesaurus

    ''' <summary>
    ''' Filled by the last Load in OpenDocument, OpenTemplate or DatabaseMerge; NewDocument and
    ''' NewTemplate replace it with an empty instance. FilePath, FileName, DocumentTitle,
    ''' FileSreamType and the parameterless saves read the loaded file and stream type from it. The
    ''' open paths copy its page size and margins back onto the control.
    ''' </summary>
    Private _DocumentLoadSettings As New LoadSettings
    ''' <summary>
    ''' These three are single shared field instances; the constructor gives each a doc_ name.
    ''' InsertAutoText places them into headers and footers. OnChanged, printing, opening, saving
    ''' and the reset routines rewrite their Text so that page count, file name and path stay
    ''' current.
    ''' </summary>
    Private _PageCountField As New TextField
    Private _CurrentFileNameField As New TextField
    Private _CurrentFilePathField As New TextField
    ''' <summary>
    ''' Holds the header or footer that is active right now. OnHeaderFooterActivated sets it, and it
    ''' returns to Nothing on deactivation or when header/footer viewing is off. The navigation
    ''' methods exit while it is Nothing, and date/time insertion then falls back to the main text.
    ''' </summary>
    Private _CurrentHeaderFooter As HeaderFooter
    ''' <summary>
    ''' Remembers the most recently activated header or footer even after it is deactivated, so
    ''' ToggleHeaderFooter can reopen the one last worked in.
    ''' </summary>
    Private _LastActiveHeaderFooter As HeaderFooter
    ''' <summary>
    ''' Read by OnHeaderFooterActivated: while it is False, any header or footer that activates is
    ''' deactivated at once. Only ToggleHeaderFooter changes it.
    ''' </summary>
    Private _ViewHeadersFooters As Boolean = False
    ''' <summary>
    ''' Decides whether a dbf_ placeholder shows its key or a "#" between the two marker characters,
    ''' codes 171 and 187. For example, a field inserted for key ClientName shows ClientName while
    ''' this is True and # while it is False.
    ''' </summary>
    Private _ShowDatabaseFields As Boolean = True
    ''' <summary>
    ''' Makes the same key-or-# choice for dbs_ section placeholders, which wrap their text in
    ''' doubled marker characters.
    ''' </summary>
    Private _ShowDatabaseSections As Boolean = True
    ''' <summary>
    ''' ZoomToPageWidth and ZoomToWholePage set these flags, and OnZoomed clears them. OnResize
    ''' re-applies whichever fit is still set, so the zoom follows the control's size.
    ''' </summary>
    Private _IsZoomedPageWidth As Boolean = False
    Private _IsZoomedWholePage As Boolean = False
    ''' <summary>
    ''' True until a file has been opened or saved. While it is set, DocumentTitle reports
    ''' "(untitled)" regardless of anything else.
    ''' </summary>
    Private _IsNew As Boolean = True
    ''' <summary>
    ''' OnChanged and InsertFile set this flag; new, open, save and merge clear it.
    ''' ConfirmChangesSaved prompts only while it is True.
    ''' </summary>
    Private _IsDirty As Boolean = False
    ''' <summary>
    ''' Starts True, so changes raised before the first new, open or merge do not mark the document
    ''' dirty. Every one of those paths sets it False, and from then on OnChanged counts each
    ''' change.
    ''' </summary>
    Private _IsLoading As Boolean = True
    ''' <summary>
    ''' True for a template handled as InternalFormat rather than a document. NewTemplate and
    ''' OpenTemplate set it; NewDocument, OpenDocument and DatabaseMerge clear it.
    ''' </summary>
    Private _IsTemplate As Boolean = False
    ''' <summary>
    ''' Only DatabaseMerge sets this flag; every new and open path clears it. While it is set,
    ''' DocumentTitle returns the merged-document title and FileSreamType returns
    ''' InternalUnicodeFormat, whatever the load settings hold.
    ''' </summary>
    Private _IsMergedDocument As Boolean = False

#End Region

#Region " Public Enums, Structures, etc. "

    ''' <summary>
    ''' Lists the kinds of text InsertAutoText can place. Every value except the three date/time
    ''' ones is accepted only while a header or footer is active; elsewhere a message box is shown
    ''' instead.
    ''' </summary>
    Public Enum AutoInsertText
        PageNumber
        PageCount
        DashPageDash
        PageXofY
        Filename
        FilePath
        CurrentDateTime
        CurrentDate
        CurrentTime
    End Enum

    ''' <summary>
    ''' These are the open and save dialog filters. FileTypeConfirmed pairs the .doc extension with
    ''' StreamType.InternalUnicodeFormat, and .ptt and .pts with StreamType.InternalFormat.
    ''' </summary>
    Public Const DocumentFilter As String = "BRIROTEC Word Documents (*.doc)|*.doc"
    Public Const TemplateFilter As String = "BRIROTEC Word Templates (*.ptt)|*.ptt"
    Public Const SectionFilter As String = "BRIROTEC Word Sections (*.pts)|*.pts"

    ''' <summary>
    ''' Passed with TextRightClicked. Position comes from the mouse event, so it is in this
    ''' control's client coordinates. Selection is the control's selection at the moment the button
    ''' went down.
    ''' </summary>
    Public Class TextEventArgs
        Inherits System.EventArgs

        Public Position As Point
        Public Selection As TXTextControl.Selection
    End Class

    ''' <summary>
    ''' Passed with TableRightClicked, which is raised in place of the text event whenever
    ''' Tables.GetItem finds a table at the input position during a right click.
    ''' </summary>
    Public Class TableEventArgs
        Inherits System.EventArgs

        Public Position As Point
        Public Table As TXTextControl.Table
    End Class

    ''' <summary>
    ''' Passed with ImageRightClicked. Unlike the text and table variants, Position is taken from
    ''' Control.MousePosition and is therefore in screen coordinates.
    ''' </summary>
    Public Class ImageEventArgs
        Inherits System.EventArgs

        Public Position As Point
        Public Image As TXTextControl.Image
    End Class

    ''' <summary>
    ''' Passed with TextFrameRightClicked. As with ImageEventArgs, Position is in screen
    ''' coordinates, taken from Control.MousePosition.
    ''' </summary>
    Public Class TextFrameEventArgs
        Inherits System.EventArgs

        Public Position As Point
        Public TextFrame As TXTextControl.TextFrame
    End Class

#End Region

#Region " Events "

    ''' <summary>
    ''' Raised after new, open and merge. The Boolean is True when a template was created or opened,
    ''' and False for documents, including merged ones.
    ''' </summary>
    Public Event DocumentOpened(ByVal sender As Object, ByVal template As Boolean)

    ''' <summary>
    ''' Raised from OnTextFrameRightClicked after the base handler has run.
    ''' </summary>
    Public Event TextFrameRightClicked(ByVal sender As Object, ByVal e As TextFrameEventArgs)

    ''' <summary>
    ''' close is True when no header or footer remains active, after a deactivation or a forced one
    ''' while viewing is off. It is False when one has just been activated with viewing on.
    ''' </summary>
    Public Event UpdateHeaderFooterMenu(ByVal sender As Object, ByVal close As Boolean)

    ''' <summary>
    ''' Raised from OnMouseDown for right clicks while the input position is outside a table.
    ''' </summary>
    Public Event TextRightClicked(ByVal sender As Object, ByVal e As TextEventArgs)

    ''' <summary>
    ''' Raised after each Save call in the direct-save branches of SaveDocument and SaveTemplate,
    ''' before the file is reopened.
    ''' </summary>
    Public Event DocumentSaved(ByVal sender As Object)

    Public Event ImageRightClicked(ByVal sender As Object, ByVal e As ImageEventArgs)

    ''' <summary>
    ''' Carries exceptions caught inside this control's methods. It also carries those from the
    ''' hidden control PreviewTemplate builds, forwarded with that control as sender.
    ''' </summary>
    Public Event ErrorOccurred(ByVal sender As Object, ByVal ex As Exception)

    Public Event TableRightClicked(ByVal sender As Object, ByVal e As TableEventArgs)

    ''' <summary>
    ''' Raised after undo, redo, clipboard, select-all and delete actions, after NewDocument and
    ''' NewTemplate, and on every input position change.
    ''' </summary>
    Public Event UpdateEditMenu(ByVal sender As Object)

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Wires one TX adapter into both RapidSpell components: as IAYTTextBox for as-you-type
    ''' checking and as ISpellCheckableTextComponent for the dialog, each with IgnoreXML on. The
    ''' thesaurus gets a second adapter of its own. The shared fields receive their doc_ names here,
    ''' because pUpdateDocumentFields recognises fields only by those exact names.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me._SpellCheckTXTextControlAdapter = New Keyoti.RapidSpell.TXTextControlAdapter(Me)

        Me._SpellCheckAsYouType = New Keyoti.RapidSpell.RapidSpellAsYouType
        With Me._SpellCheckAsYouType
            .IgnoreXML = True
            .TextComponent = CType(Me._SpellCheckTXTextControlAdapter, IAYTTextBox)
        End With

        Me._SpellCheck = New Keyoti.RapidSpell.RapidSpellDialog
        With Me._SpellCheck
            .IgnoreXML = True
            .ThirdPartyTextComponentToCheck = CType(Me._SpellCheckTXTextControlAdapter, ISpellCheckableTextComponent)
        End With
        Me._ThesaurusCheckTXTextControlAdapter = New ThesaurusTXAdapter(Me)
        Me._ThesaurusCheck = New Thesaurus With {.TextComponent = Me._ThesaurusCheckTXTextControlAdapter}

        Me._PageCountField.Name = "doc_PageCount"
        Me._CurrentFileNameField.Name = "doc_CurrentFileName"
        Me._CurrentFilePathField.Name = "doc_CurrentFilePath"
    End Sub

#End Region

#Region " Private Procedures "

    '---------------------------------------------------------------------------
    ' Delete Selected Fields -- Given the task of deleting selected text, check
    '   if deleted text intersets with any text fields.  If it does, delete the
    '   text fields involved immediately
    Private Sub pDeleteSelectedFields()
        ' Gathers every body text field that overlaps the selection, then removes them all. Both
        ' ends are inclusive: selEnd and fieldEnd are the last covered positions. Example: a
        ' selection with Start 10 and Length 5 covers 10..14, and a field with Start 12 and Length
        ' 4 covers 12..15. The first test fails because 10 < 12, but the second holds because 10
        ' <= 12 and 15 >= 15, so the field is collected.
        Try
            Dim aTextFields As New Collection
            Dim aTextField As TextField
            Dim selStart As Integer
            Dim selEnd As Integer
            Dim fieldStart As Integer
            Dim fieldEnd As Integer
            Dim i As Integer

            '** loop through the text control's text fields to see if any intersect
            '   with the current selection
            For Each aTextField In Me.TextFields
                ' An empty selection makes selEnd = selStart - 1. A caret at 20 inside a field
                ' spanning 18..25 still passes the first test (20 >= 18 and 20 < 25), so Delete
                ' with only a caret also removes the field around it.
                selStart = Me.Selection.Start
                selEnd = selStart + Me.Selection.Length - 1
                fieldStart = aTextField.Start
                fieldEnd = fieldStart + aTextField.Length - 1

                '** determine the scenario
                If ((selStart >= fieldStart) And (selStart < fieldEnd)) Then
                    '   whole selection is within field (possibly whole field)
                    aTextFields.Add(aTextField)

                ElseIf ((selStart <= fieldStart) And ((selEnd + 1) >= fieldEnd)) Then
                    '   selection includes whole field (possibly whole selection)
                    aTextFields.Add(aTextField)

                ElseIf (((selEnd + 1) >= fieldStart) And ((selEnd + 1) < fieldEnd)) Then
                    '   selection begins in field but ends after
                    aTextFields.Add(aTextField)
                End If

            Next aTextField

            '** loop through all the "impacted" fields, and delete them
            For i = 1 To aTextFields.Count
                ' Removal runs in a second loop over the 1-based VB Collection, because removing
                ' from Me.TextFields while the For Each above is enumerating it would change the
                ' collection being walked.
                Me.TextFields.Remove(aTextFields.Item(i))
            Next i

        Catch ex As Exception
            ' Fields collected before a failure are not removed, because the error leaves both
            ' loops.
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Add Table Row From Tab -- Allow user to use Tab in the last cell to create
    '   a new table row (like Word)
    Private Function pAddTableRowFromTab() As Boolean
        ' Returns True only when the input position is in the last cell of a table and a row was
        ' added after it. The last cell is the one whose Column equals the column count and whose
        ' Row equals the row count. ProcessCmdKey returns this value for Tab, so False leaves the
        ' key to normal processing. After a successful add, a Shift+Tab keystroke is queued with
        ' SendKeys; it arrives later as a separate key message and passes through ProcessCmdKey
        ' itself.
        Try
            Dim aTable As Table = Me.Tables.GetItem
            If Not IsNothing(aTable) Then
                Dim aCell As TableCell = aTable.Cells.GetItem
                If aCell.Column = aTable.Columns.Count And aCell.Row = aTable.Rows.Count Then
                    If Me.InsertTableRows(1, TableAddPosition.After) Then
                        System.Windows.Forms.SendKeys.Send("+{TAB}")
                        pAddTableRowFromTab = True
                        Exit Function
                    End If
                End If
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    ' Get Selected Word Count -- Get the number of whole words selected by the
    '   user (for spell check)
    Private Function pGetSelectedWordCount() As Integer
        ' Counts a word each time a character that is neither space, CR, LF nor control follows a
        ' space, CR or LF. priorChar starts as a space, so a selection beginning with a letter
        ' counts its first word. Example: "ab cd" gives 2, from a after the initial space and c
        ' after the space. "a" & Chr(9) & "b" gives 1, because b follows Chr(9), which is not a
        ' separator. An empty selection gives 0.
        Dim priorChar As Char = " "
        Dim wordCount As Integer

        For x As Integer = 0 To Me.Selection.Text.Length - 1

            '** if the character isn't a space, control character, and the prior
            '   character was a space/return, then increment the word count
            If Not pIsSpaceReturn(Me.Selection.Text.Chars(x)) And _
                    Not pIsControlChar(Me.Selection.Text.Chars(x)) Then
                If pIsSpaceReturn(priorChar) Then wordCount += 1
            End If

            priorChar = Me.Selection.Text.Chars(x)
        Next x

        pGetSelectedWordCount = wordCount
    End Function

    '---------------------------------------------------------------------------
    ' Is Control Characters -- Returns true if the character is a control
    '   character
    Private Function pIsControlChar(ByVal c As Char) As Boolean
        ' Any character whose code is below 32 qualifies, so CR and LF are control characters here
        ' as well as separators. The word counter therefore never starts a word on them.
        pIsControlChar = (c < Chr(32))
    End Function

    '---------------------------------------------------------------------------
    ' Is Space/Return -- Returns true if the character is either a space or a
    '   carriage return (or newline)
    Private Function pIsSpaceReturn(ByVal c As Char) As Boolean
        pIsSpaceReturn = (c = Chr(10) Or c = Chr(13) Or c = Chr(32))
    End Function

    '---------------------------------------------------------------------------
    ' Reset Database Fields -- Loop through all the database fields in the
    '   textcontrol, correcting the text shown (to either merge information
    ' -or- show the field's name with surrounding brackets)
    Private Sub pResetDatabaseFields(ByVal retainMergeText As Boolean)
        ' With retainMergeText False, only dbf_ fields whose text is still a placeholder are
        ' rewritten; the placeholder is either the "#" form or the form with the field's own key,
        ' so merged values survive. With True, every dbf_ field is rewritten as a placeholder,
        ' replacing any merged value. The key is the name after the four-character dbf_ prefix:
        ' dbf_ClientName shows ClientName, or "#" when key display is off.
        Try
            Dim aFields As Collection = pGetDatabaseFields(Me)

            For Each aField As TextField In aFields
                '** check if we have a database field
                If aField.Name.StartsWith("dbf_") Then
                    If retainMergeText = False Then
                        '* check if we need to "unmerge" the db field
                        If aField.Text.Equals(Convert.ToChar(171) & "#" & Convert.ToChar(187)) Or _
                                aField.Text.Equals(Convert.ToChar(171) & aField.Name.Substring(4) & _
                                Convert.ToChar(187)) Then
                            If Me._ShowDatabaseFields Then
                                aField.Text = Convert.ToChar(171) & aField.Name.Substring(4) & Convert.ToChar(187)
                            Else
                                aField.Text = Convert.ToChar(171) & "#" & Convert.ToChar(187)
                            End If
                        End If
                    Else
                        '* check if we need to "merge" the db field
                        If Me._ShowDatabaseFields Then
                            aField.Text = Convert.ToChar(171) & aField.Name.Substring(4) & Convert.ToChar(187)
                        Else
                            aField.Text = Convert.ToChar(171) & "#" & Convert.ToChar(187)
                        End If
                    End If
                End If
            Next aField

            '** set the page count merge field
            Me._PageCountField.Text = Me.Pages
            ' An unsaved document has no FileName, so both file fields fall back to DocumentTitle,
            ' which is "(untitled)" for a new document.
            If Me.FileName.Length = 0 Then
                Me._CurrentFileNameField.Text = Me.DocumentTitle
                Me._CurrentFilePathField.Text = Me.DocumentTitle
            Else
                Me._CurrentFileNameField.Text = Me.FileName
                Me._CurrentFilePathField.Text = Me.FilePath
            End If

            Me.Refresh()

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Reset Database Sections -- Loop through all the database sections in the
    '   textcontrol, correcting the text shown (to either merge information
    ' -or- show the field's name with surrounding brackets)
    Private Sub pResetDatabaseSections(ByVal retainMergeText As Boolean)
        ' Follows the same scheme as pResetDatabaseFields, but for dbs_ fields, whose placeholders
        ' carry doubled opening and closing markers. In the rewrite-all branch the key-or-# choice
        ' comes from _ShowDatabaseSections. Afterwards the page-count and file fields are
        ' refreshed and the control redrawn.
        Try
            Dim aFields As Collection = pGetDatabaseSections(Me)

            For Each aField As TextField In aFields
                '** check if we have a database field
                If aField.Name.StartsWith("dbs_") Then
                    If retainMergeText = False Then
                        '* check if we need to "unmerge" the db field
                        If aField.Text.Equals(Convert.ToChar(171) & Convert.ToChar(171) & _
                                "#" & Convert.ToChar(187) & Convert.ToChar(187)) Or _
                                aField.Text.Equals(Convert.ToChar(171) & Convert.ToChar(171) & _
                                aField.Name.Substring(4) & Convert.ToChar(187) & Convert.ToChar(187)) Then
                            If Me._ShowDatabaseFields Then
                                aField.Text = Convert.ToChar(171) & Convert.ToChar(171) & _
                                        aField.Name.Substring(4) & Convert.ToChar(187) & Convert.ToChar(187)
                            Else
                                aField.Text = Convert.ToChar(171) & Convert.ToChar(171) & _
                                        "#" & Convert.ToChar(187) & Convert.ToChar(187)
                            End If
                        End If
                    Else
                        '* check if we need to "merge" the db field
                        If Me._ShowDatabaseSections Then
                            ' Example: key Intro gives Intro between two opening and two closing
                            ' markers, or # between them when section keys are hidden.
                            aField.Text = Convert.ToChar(171) & Convert.ToChar(171) & _
                                    aField.Name.Substring(4) & Convert.ToChar(187) & Convert.ToChar(187)
                        Else
                            aField.Text = Convert.ToChar(171) & Convert.ToChar(171) & _
                                    "#" & Convert.ToChar(187) & Convert.ToChar(187)
                        End If
                    End If
                End If
            Next aField

            '** set the page count merge field
            Me._PageCountField.Text = Me.Pages
            If Me.FileName.Length = 0 Then
                Me._CurrentFileNameField.Text = Me.DocumentTitle
                Me._CurrentFilePathField.Text = Me.DocumentTitle
            Else
                Me._CurrentFileNameField.Text = Me.FileName
                Me._CurrentFilePathField.Text = Me.FilePath
            End If

            Me.Refresh()

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Update Document Fields -- Loop through the doc_ fields, and update the
    '   information inside
    Private Sub pUpdateDocumentFields(ByVal textControl As TextControl)
        ' Updates every doc_ field of the given control, in its body and its headers and footers,
        ' matching on exact name; a doc_ name outside the three cases is left alone. The page
        ' count comes from the control passed in, but file name and path always come from this
        ' control. In PreviewTemplate the hidden copy therefore shows its own page count with this
        ' document's name. There is no Try here, so an exception surfaces in the caller's handler.
        Dim aFields As Collection = pGetDocumentFields(textControl)

        For Each aField As TextField In aFields
            Select Case aField.Name
                Case "doc_PageCount"
                    aField.Text = textControl.Pages

                Case "doc_CurrentFileName"
                    If Me.FileName.Length = 0 Then
                        aField.Text = Me.DocumentTitle
                    Else
                        aField.Text = Me.FileName
                    End If

                Case "doc_CurrentFilePath"
                    If Me.FileName.Length = 0 Then
                        aField.Text = Me.DocumentTitle
                    Else
                        aField.Text = Me.FilePath
                    End If

            End Select
        Next aField
    End Sub

    '---------------------------------------------------------------------------
    ' Populate Database Fields -- Go through each db field and insert actual
    '   value in the template
    Private Sub pPopulateDatabaseFields(ByVal textControl As TextControl, ByVal databasePath As String, _
            ByVal projectSystemID As Integer, ByVal contactID As Integer, ByVal invoiceID As Integer)
        ' Fills each dbf_ field of the given control with a value from the database at
        ' databasePath. Field definitions come from the list for the database's folder, merged
        ' into a local dataset, and each definition row decides between running SQL and calling a
        ' calculation. A single connection serves all fields and is closed in Finally. An
        ' exception ends the loop, so fields after the failing one keep their placeholder text.
        Dim command As OleDb.OleDbCommand
        Dim connection As OleDb.OleDbConnection
        Dim dataset As New DatabaseDataset
        Dim aRow As DatabaseDataset.DatabaseFieldsRow
        ' The list is gathered before the Try, from the body first and then from each header and
        ' footer, in that order.
        Dim aFields As Collection = pGetDatabaseFields(textControl)

        Try
            '** merge the general database fields into our current list from the selected database
            dataset.Merge(Database.GetDatabaseFieldsList(System.IO.Path.GetDirectoryName(databasePath)))

            '** open the connection
            connection = New OleDb.OleDbConnection(Database.ConnectionString(databasePath))
            connection.Open()

            For Each aField As TextField In aFields
                '** find the database field
                aRow = dataset.DatabaseFields.FindByFieldKey(aField.Name.Substring(4))

                '** find the sql statement for the field
                If IsNothing(aRow) Then
                    aField.Text = "** UNKNOWN DATABASE FIELD **"
                Else
                    If aRow.IsCalculated = False Then
                        Dim sqlStatement As String = aRow.SQLStatement
                        Database.ReplaceParameters(sqlStatement, _
                            projectSystemID, invoiceID)
                        command = New OleDb.OleDbCommand(sqlStatement, connection)
                        ' Only the first column of the first row is used. DBNull becomes an empty
                        ' string, and any other value is assigned to Text by implicit conversion
                        ' to String.
                        Dim reader As OleDb.OleDbDataReader = command.ExecuteReader()

                        If reader.HasRows Then
                            '** get the first value
                            If reader.Read = True Then
                                If reader.Item(0) Is DBNull.Value Then
                                    aField.Text = String.Empty
                                Else
                                    aField.Text = reader.Item(0)
                                End If
                            End If
                        Else
                            '** no results, so set it to empty
                            aField.Text = String.Empty
                        End If

                        reader.Close()

                    Else
                        '** insert special "calculation" code here because the 
                        '   dataset code can't handle parameters.  Get the database function
                        '   and parameters as seperated by a pipe
                        Dim calcFunction As String, calcParams As String
                        ' Calculated rows hold "function|parameters" in SQLStatement, split at the
                        ' first pipe. Example: "Fn|a,b" gives calcFunction "Fn" and calcParams
                        ' "a,b". Text without a pipe makes IndexOf return -1; Substring(0, -1)
                        ' then throws, and the Catch ends the loop.
                        calcFunction = aRow.SQLStatement.Substring(0, _
                            aRow.SQLStatement.IndexOf("|"))
                        calcParams = aRow.SQLStatement.Substring(aRow.SQLStatement.IndexOf("|") + 1)

                        ' One function name is handled here instead of in the Database class. The
                        ' field's text is emptied, the input position is set to the field's Start
                        ' + 1, and the clipboard content is pasted there.
                        If calcFunction = "GetMapPointClipboardImage" Then
                            aField.Text = String.Empty
                            textControl.InputPosition = New InputPosition(aField.Start + 1)
                            textControl.Paste()

                        Else
                            Dim calcParamValues() As String = Database.ReplaceCalculatedParameters(calcParams, _
                                projectSystemID, invoiceID)

                            '** pass the information to the database function
                            aField.Text = CallByName(New Database, calcFunction, CallType.Method, _
                                    databasePath, CType(calcParamValues, Object))
                        End If
                    End If
                End If

            Next aField

            textControl.Refresh()

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        Finally
            ' connection is still Nothing when the list merge or the connection string failed
            ' before assignment, hence the check. An opened connection is closed, if still open,
            ' and disposed whatever the loop did.
            If IsNothing(connection) = False Then
                If connection.State <> ConnectionState.Closed Then connection.Close()
                connection.Dispose()
                connection = Nothing
            End If
            Me.Refresh()
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Populate Database Sections -- Loop through the database sections in the
    '   document and insert the values from the database for each section
    Private Sub pPopulateDatabaseSections(ByVal textControl As TextControl, ByVal databasePath As String)
        ' Replaces dbs_ placeholders in the given control with section file content. Section
        ' definitions come from the database's folder. Each key, the name after dbs_, names a file
        ' in a fixed Sections subfolder beside the database, and that file is loaded in
        ' InternalFormat at the field's position. An unknown key or a missing file sets the
        ' field's text to the unknown-section message instead.
        Dim dataset As New DatabaseDataset
        Dim aRow As DatabaseDataset.DatabaseSectionsRow
        Dim aFields As Collection = pGetDatabaseSections(textControl)


        Try
            '** merge the general database fields into our current list from the selected database
            dataset.Merge(Database.GetDatabaseSectionsList(System.IO.Path.GetDirectoryName(databasePath)))

            For Each aField As TextField In aFields
                '** find the database field
                aRow = dataset.DatabaseSections.FindBySectionKey(aField.Name.Substring(4))

                '** find the section file for the field
                If IsNothing(aRow) Then
                    aField.Text = "** UNKNOWN DATABASE SECTION **"
                Else
                    ' Path.Combine joins the database's directory with the fixed relative folder
                    ' and the row's SectionFile, so a section is found only when its file sits in
                    ' that folder next to the database.
                    Dim sectionPath As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(databasePath), _
                            "MidaRix Support\Sections\" & aRow.SectionFile)
                    If System.IO.File.Exists(sectionPath) = False Then
                        aField.Text = "** UNKNOWN DATABASE SECTION **"
                    Else
                        ' The file is loaded into a zero-length selection that starts one before
                        ' the field's Start. The content is inserted at that point without any
                        ' text being selected for replacement.
                        textControl.Selection.Start = aField.Start - 1
                        textControl.Selection.Length = 0
                        textControl.Selection.Load(sectionPath, StreamType.InternalFormat)
                    End If
                End If
            Next aField

            ' Fields are removed only after every section has loaded, so each field's Start is
            ' still available as an insertion point throughout the first loop. Remove is called on
            ' the body and on every header/footer for each field, whichever collection actually
            ' holds it.
            For Each aField As TextField In aFields
                textControl.TextFields.Remove(aField)
                For Each head As HeaderFooter In textControl.HeadersAndFooters
                    head.TextFields.Remove(aField)
                Next head
            Next aField

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Get Database Fields -- Get all the database fields in the document
    Private Function pGetDatabaseFields(ByVal textControl As TextControl) As Collection
        ' Returns a new 1-based VB Collection of every dbf_ field: body fields first, then each
        ' header's or footer's in HeadersAndFooters order. The collection is empty when there are
        ' none. After an exception, the error is raised and Nothing is returned.
        Try
            Dim aTextFields As New Collection

            For Each aField As TextField In textControl.TextFields
                If aField.Name.StartsWith("dbf_") Then
                    aTextFields.Add(aField)
                End If
            Next aField

            For Each aHeader As HeaderFooter In textControl.HeadersAndFooters
                For Each aField As TextField In aHeader.TextFields
                    If aField.Name.StartsWith("dbf_") Then
                        aTextFields.Add(aField)
                    End If
                Next
            Next aHeader

            pGetDatabaseFields = aTextFields
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    ' Get Document Fields -- Get all the document fields in the document
    Private Function pGetDocumentFields(ByVal textControl As TextControl) As Collection
        ' Same walk as pGetDatabaseFields but for the doc_ prefix; its result drives
        ' pUpdateDocumentFields.
        Try
            Dim aTextFields As New Collection

            For Each aField As TextField In textControl.TextFields
                If aField.Name.StartsWith("doc_") Then
                    aTextFields.Add(aField)
                End If
            Next aField

            For Each aHeader As HeaderFooter In textControl.HeadersAndFooters
                For Each aField As TextField In aHeader.TextFields
                    If aField.Name.StartsWith("doc_") Then
                        aTextFields.Add(aField)
                    End If
                Next
            Next aHeader

            pGetDocumentFields = aTextFields

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    ' Get Database Sections -- Get all the database section fields in the 
    '   document
    Private Function pGetDatabaseSections(ByVal textControl As TextControl) As Collection
        ' Same walk again for the dbs_ prefix; the section reset and section population both rely
        ' on it.
        Try
            Dim aTextFields As New Collection

            For Each aField As TextField In textControl.TextFields
                If aField.Name.StartsWith("dbs_") Then
                    aTextFields.Add(aField)
                End If
            Next aField

            For Each aHeader As HeaderFooter In textControl.HeadersAndFooters
                For Each aField As TextField In aHeader.TextFields
                    If aField.Name.StartsWith("dbs_") Then
                        aTextFields.Add(aField)
                    End If
                Next
            Next aHeader

            pGetDatabaseSections = aTextFields

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    ' Get Paper Size -- Get the appropriate paper size for the textpapge
    Private Function pGetPaperSize(ByVal textControl As TextControl) As PaperSize
        ' Normalises the page to portrait by swapping width and height when width is larger. It
        ' then returns the first paper size of the default printer that matches both dimensions
        ' exactly, or otherwise a new "Custom" size with them. Example: a 1100 by 850 page is
        ' tested as 850 by 1100 and matches only a listed paper with Width 850 and Height 1100.
        ' PageSetup supplies the orientation separately from PageSize.
        Dim printout As New PrintDocument
        Dim newPaper As PaperSize
        Dim paperSize As Size

        If textControl.PageSize.Width > textControl.PageSize.Height Then
            paperSize = New Size(textControl.PageSize.Height, textControl.PageSize.Width)
        Else
            paperSize = New Size(textControl.PageSize.Width, textControl.PageSize.Height)
        End If

        For Each newPaper In printout.PrinterSettings.PaperSizes
            If (Math.Abs(newPaper.Height - paperSize.Height) = 0 And _
                    Math.Abs(newPaper.Width - paperSize.Width) = 0) Then
                Return newPaper
            End If
        Next newPaper

        Return New PaperSize("Custom", paperSize.Width, paperSize.Height)
    End Function

    '---------------------------------------------------------------------------
    ' Get Print Document -- Return a PrintDocument based on the text control 
    '   margins and size
    Private Function pGetPrintDocument(ByVal textControl As TextControl) As PrintDocument
        ' Builds a PrintDocument for the given control from its paper size and margins, named with
        ' this control's DocumentTitle. Printing.Margins takes left, right, top, bottom in that
        ' order. The TX PageMargins constructor called in PageSetup takes left, top, right,
        ' bottom.
        Dim document As New PrintDocument

        With document.DefaultPageSettings
            .PaperSize = pGetPaperSize(textControl)
            .Margins = New Printing.Margins(textControl.PageMargins.Left, _
                textControl.PageMargins.Right, _
                textControl.PageMargins.Top, _
                textControl.PageMargins.Bottom)
        End With

        document.DocumentName = Me.DocumentTitle

        Return document
    End Function

#End Region

#Region " Public Properties including shadowed properties "

    ''' <summary>
    ''' Shadows the base property, so only references typed as this class get these values. Checks
    ''' run in order: new, merged, the title stored in the load settings, then the file name.
    ''' Example: after DatabaseMerge, _IsNew is False and _IsMergedDocument is True, so the merged
    ''' title is returned even though the template's load settings are still stored.
    ''' </summary>
    Public Shadows ReadOnly Property DocumentTitle() As String
        Get
            If Me._IsNew Then
                Return "(untitled)"
            ElseIf Me._IsMergedDocument Then
                Return "(New Database Document)"
            ElseIf Me._DocumentLoadSettings.DocumentTitle.Length = 0 Then
                If Me.FileName.Length = 0 Then
                    Return "(untitiled)"
                Else
                    Return Me.FileName
                End If
            Else
                Return Me._DocumentLoadSettings.DocumentTitle
            End If
        End Get
    End Property

    ''' <summary>
    ''' Full path of the last loaded file as recorded in the load settings. After DatabaseMerge it
    ''' is still the template's path, because the temp-file reload does not replace the stored
    ''' settings.
    ''' </summary>
    Public ReadOnly Property FilePath() As String
        Get
            Return Me._DocumentLoadSettings.LoadedFile
        End Get
    End Property

    ''' <summary>
    ''' Returns only the name and extension of the recorded path. The field-updating code treats an
    ''' empty result as unsaved and falls back to DocumentTitle.
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            Return System.IO.Path.GetFileName(Me._DocumentLoadSettings.LoadedFile)
        End Get
    End Property

    ''' <summary>
    ''' InternalUnicodeFormat for a merged document; otherwise, the stream type recorded at load.
    ''' </summary>
    Public ReadOnly Property FileSreamType() As StreamType
        Get
            If Me._IsMergedDocument Then
                Return StreamType.InternalUnicodeFormat
            Else
                Return Me._DocumentLoadSettings.LoadedStreamType
            End If
        End Get
    End Property

    Public ReadOnly Property IsNew() As Boolean
        Get
            Return Me._IsNew
        End Get
    End Property

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return Me._IsDirty
        End Get
    End Property

    Public ReadOnly Property IsTemplate() As Boolean
        Get
            Return Me._IsTemplate
        End Get
    End Property

    ''' <summary>
    ''' True when a header or footer is recorded as active. Otherwise, it looks up the window under
    ''' the mouse cursor and compares that window's class name with a fixed class string. In that
    ''' case the answer depends on where the pointer is, not on the caret. The class name is read
    ''' into a 256-character buffer.
    ''' </summary>
    Public ReadOnly Property IsHeaderFooterActive() As Boolean
        Get
            If IsNothing(Me._CurrentHeaderFooter) Then
                Dim screen As IntPtr
                Dim sb As StringBuilder

                screen = WindowFromPoint(Cursor.Position.X, Cursor.Position.Y)
                sb = New StringBuilder(256)
                GetClassName(screen, sb, 256)
                Return sb.ToString.Equals("TX12")
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Compares the active header's or footer's type with the argument. With none active, the Get
    ''' ends without a Return and yields False.
    ''' </summary>
    Public ReadOnly Property IsHeaderFooterActive(ByVal headerFooterType As HeaderFooterType) As Boolean
        Get
            If IsNothing(Me._CurrentHeaderFooter) = False Then
                Return Me._CurrentHeaderFooter.Type = headerFooterType
            End If
        End Get
    End Property

    Public ReadOnly Property IsZoomedPageWidth() As Boolean
        Get
            Return Me._IsZoomedPageWidth
        End Get
    End Property

    Public ReadOnly Property IsZoomedWholePage() As Boolean
        Get
            Return Me._IsZoomedWholePage
        End Get
    End Property

    ''' <summary>
    ''' Adds to the base check the requirement that an undo action name exists. Because of Shadows,
    ''' callers holding a plain TextControl reference get the base value instead.
    ''' </summary>
    Public Shadows ReadOnly Property CanUndo() As Boolean
        Get
            Return MyBase.CanUndo And Not IsNothing(Me.UndoActionName)
        End Get
    End Property

    ''' <summary>
    ''' Same pairing for redo: the base flag and an existing redo action name.
    ''' </summary>
    Public Shadows ReadOnly Property CanRedo() As Boolean
        Get
            Return MyBase.CanRedo And Not IsNothing(Me.RedoActionName)
        End Get
    End Property

    Public ReadOnly Property CanInsertTable() As Boolean
        Get
            Return Me.Tables.CanAdd
        End Get
    End Property

    ''' <summary>
    ''' The table checks look up Tables.GetItem on every call. Outside a table they return False
    ''' rather than use a Nothing table.
    ''' </summary>
    Public ReadOnly Property CanInsertTableRow() As Boolean
        Get
            If IsNothing(Me.Tables.GetItem) Then
                Return False
            Else
                Return Me.Tables.GetItem.Rows.CanAdd
            End If
        End Get
    End Property

    ''' <summary>
    ''' Allows another column only if Columns.CanAdd holds and the summed column widths divided by
    ''' 14.4 stay below the page width between the margins. Example: PageSize.Width 12240 with
    ''' margins of 1440 and 1440 gives 9360. Columns totalling 144000 give 10000, which is not below
    ''' 9360, so the result is False. Outside a table, the Get ends without a Return and yields
    ''' False.
    ''' </summary>
    Public ReadOnly Property CanInsertTableColumn() As Boolean
        Get
            If IsNothing(Me.Tables.GetItem) = False Then
                '** make sure we don't have too many columns
                Dim pageWidth As Integer, columnWidths As Integer
                pageWidth = Me.PageSize.Width - (Me.PageMargins.Left + Me.PageMargins.Right)
                For Each col As TableColumn In Me.Tables.GetItem.Columns
                    columnWidths += col.Width
                Next col

                Return Me.Tables.GetItem.Columns.CanAdd And (columnWidths / 14.4) < pageWidth
            End If
        End Get
    End Property

    Public ReadOnly Property CanDeleteTable() As Boolean
        Get
            Return Not IsNothing(Me.Tables.GetItem)
        End Get
    End Property

    Public ReadOnly Property CanDeleteTableRow() As Boolean
        Get
            If IsNothing(Me.Tables.GetItem) Then
                Return False
            Else
                Return Me.Tables.GetItem.Rows.CanRemove
            End If
        End Get
    End Property

    Public ReadOnly Property CanDeleteTableColumn() As Boolean
        Get
            If IsNothing(Me.Tables.GetItem) Then
                Return False
            Else
                Return Me.Tables.GetItem.Columns.CanRemove
            End If
        End Get
    End Property

    Public ReadOnly Property IsTableActive() As Boolean
        Get
            Return Not IsNothing(Me.Tables.GetItem)
        End Get
    End Property

    Public ReadOnly Property IsTableRowActive() As Boolean
        Get
            If IsNothing(Me.Tables.GetItem) Then
                Return False
            Else
                Return Not IsNothing(Me.Tables.GetItem.Rows.GetItem)
            End If
        End Get
    End Property

    Public ReadOnly Property IsTableCellActive() As Boolean
        Get
            If IsNothing(Me.Tables.GetItem) Then
                Return False
            Else
                Return Not IsNothing(Me.Tables.GetItem.Cells.GetItem)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Hidden from the designer's property grid. While Selection is Nothing, it reads False and
    ''' ignores writes. Otherwise the setter stores the choice and calls pResetDatabaseFields(True),
    ''' which rewrites every dbf_ field as a placeholder, merged values included.
    ''' </summary>
    <Browsable(False)> _
    Public Property ShowDatabaseFields() As Boolean
        Get
            If IsNothing(Me.Selection) Then
                Return False
            Else
                Return Me._ShowDatabaseFields
            End If
        End Get

        Set(ByVal Value As Boolean)
            If IsNothing(Me.Selection) Then Exit Property

            Me._ShowDatabaseFields = Value

            '** label all the fields correctly
            Me.pResetDatabaseFields(True)
        End Set
    End Property

    ''' <summary>
    ''' Same guard for sections. The setter calls pResetDatabaseSections(True), which rewrites every
    ''' dbs_ field.
    ''' </summary>
    <Browsable(False)> _
    Public Property ShowDatabaseSections() As Boolean
        Get
            If IsNothing(Me.Selection) Then
                Return False
            Else
                Return Me._ShowDatabaseSections
            End If
        End Get

        Set(ByVal Value As Boolean)
            If IsNothing(Me.Selection) Then Exit Property

            Me._ShowDatabaseSections = Value

            '** label all the fields correctly
            Me.pResetDatabaseSections(True)
        End Set
    End Property

    ''' <summary>
    ''' Maps the selection's list format to a code from 0 to 6; the numbered styles take 1 to 5 and
    ''' bullets 6. A numbered format outside the five handled ones, any other list type, or a
    ''' Nothing selection falls through the Get and yields 0. The setter turns any value outside
    ''' 0..6 into 0, so assigning 9 removes the list formatting.
    ''' </summary>
    <Browsable(False)> _
    Public Property FormatListStyle() As Integer
        Get
            If IsNothing(Me.Selection) = False Then
                Select Case Me.Selection.ListFormat.Type
                    '** none
                    Case ListType.None
                        Return 0

                        '** numbered values
                    Case ListType.Numbered
                        Select Case Me.Selection.ListFormat.NumberFormat
                            '** arabic numerals, 1, 2, 3
                            Case NumberFormat.ArabicNumbers
                                Return 1

                                '** upper case letters, A, B, C
                            Case NumberFormat.CapitalLetters
                                Return 2

                                '** lower case letters, a, b, c
                            Case NumberFormat.Letters
                                Return 3

                                '** Roman numeral, I, II, III
                            Case NumberFormat.CapitalRomanNumbers
                                Return 4

                                '** Roman numeral, i, ii, iii
                            Case NumberFormat.RomanNumbers
                                Return 5
                        End Select

                        '** bullet contains a TextControl List
                    Case ListType.Bullet
                        Return 6
                End Select
            End If
        End Get

        Set(ByVal Value As Integer)
            If Value < 0 Or Value > 6 Then Value = 0
            If IsNothing(Me.Selection) Then Exit Property

            Select Case Value
                '** none
                Case 0
                    Me.Selection.ListFormat.Type = ListType.None

                    '** numbered values
                Case 1
                    '** arabic numerals, 1, 2, 3
                    Me.Selection.ListFormat.Type = ListType.Numbered
                    Me.Selection.ListFormat.NumberFormat = NumberFormat.ArabicNumbers

                Case 2
                    '** upper case letters, A, B, C
                    Me.Selection.ListFormat.Type = ListType.Numbered
                    Me.Selection.ListFormat.NumberFormat = NumberFormat.CapitalLetters

                Case 3
                    '** lower case letters, a, b, c
                    Me.Selection.ListFormat.Type = ListType.Numbered
                    Me.Selection.ListFormat.NumberFormat = NumberFormat.Letters

                Case 4
                    '** Roman numeral, I, II, III
                    Me.Selection.ListFormat.Type = ListType.Numbered
                    Me.Selection.ListFormat.NumberFormat = NumberFormat.CapitalRomanNumbers

                Case 5
                    '** Roman numeral, i, ii, iii
                    Me.Selection.ListFormat.Type = ListType.Numbered
                    Me.Selection.ListFormat.NumberFormat = NumberFormat.RomanNumbers

                    '** bullet contains a TextControl List
                Case 6
                    Me.Selection.ListFormat.Type = ListType.Bullet

            End Select
        End Set
    End Property

#End Region

#Region " Public Procedures "

#Region " Document File Procedures "

    '---------------------------------------------------------------------------
    Public Function NewDocument() As DialogResult
        ' Proceeds when ConfirmChangesSaved returns Yes (nothing to save) or OK (changes
        ' discarded, or saved successfully). Cancel is passed back, and any other result falls
        ' through to DialogResult.None. MyBase.SelectAll avoids this class's SelectAll, so
        ' UpdateEditMenu fires only once, after the flags are set. The undo history is cleared
        ' after the content and formatting resets, so it does not keep the cleared document.
        Try
            Select Case Me.ConfirmChangesSaved
                '***********************************************************
                Case DialogResult.Yes, DialogResult.No, DialogResult.OK
                    '** start a new document from scratch
                    MyBase.SelectAll()
                    Me.Clear()

                    Me.ResetAutoSize()
                    Me.ResetContents()
                    Me.ResetListFormat()
                    Me.ResetPageMargins()
                    Me.ResetPageSize()
                    Me.ResetParagraphFormat()
                    Me.ResetText()
                    Me.ResetTextBackColor()

                    '** prep the document for use
                    Me.ClearUndo()

                    Me._IsNew = True
                    Me._IsDirty = False
                    Me._IsLoading = False
                    Me._IsTemplate = False
                    Me._IsMergedDocument = False

                    ' An empty LoadSettings makes FilePath and FileName return nothing, so the
                    ' parameterless SaveDocument goes to the save-as flow.
                    Me._DocumentLoadSettings = New TXTextControl.LoadSettings

                    '** update the edit menu
                    RaiseEvent UpdateEditMenu(Me)

                    '** raise an event
                    RaiseEvent DocumentOpened(Me, False)
                    Return DialogResult.Yes

                    '***********************************************************
                Case DialogResult.Cancel
                    Return DialogResult.Cancel

                    '***********************************************************
                Case DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore
                    '** do nothing

                    '***********************************************************
            End Select

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function NewTemplate() As DialogResult
        ' Identical reset to NewDocument. The differences are that _IsTemplate is set and
        ' DocumentOpened receives True.
        Try
            Select Case Me.ConfirmChangesSaved
                '***********************************************************
                Case DialogResult.Yes, DialogResult.No, DialogResult.OK
                    '** start a new document from scratch
                    MyBase.SelectAll()
                    Me.Clear()

                    Me.ResetAutoSize()
                    Me.ResetContents()
                    Me.ResetListFormat()
                    Me.ResetPageMargins()
                    Me.ResetPageSize()
                    Me.ResetParagraphFormat()
                    Me.ResetText()
                    Me.ResetTextBackColor()

                    '** prep the document for use
                    Me.ClearUndo()

                    Me._IsNew = True
                    Me._IsDirty = False
                    Me._IsLoading = False

                    '** force us to show the database sections
                    Me._IsTemplate = True

                    Me._IsMergedDocument = False

                    Me._DocumentLoadSettings = New TXTextControl.LoadSettings

                    '** update the edit menu
                    RaiseEvent UpdateEditMenu(Me)

                    '** raise an event
                    RaiseEvent DocumentOpened(Me, True)
                    Return DialogResult.Yes

                    '***********************************************************
                Case DialogResult.Cancel
                    Return DialogResult.Cancel

                    '***********************************************************
                Case DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore
                    '** do nothing

                    '***********************************************************
            End Select

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function OpenDocument() As DialogResult
        ' Shows an open dialog limited to the document filter, starting in the application folder.
        ' With a single filter, FilterIndex 1 is the only case, and the file is handed to
        ' OpenDocument(path, type) as InternalUnicodeFormat. Any result other than OK returns
        ' Cancel.
        Try
            Dim openDialog As New OpenFileDialog
            Dim fileName As String = String.Empty

            With openDialog
                .AddExtension = False
                .CheckFileExists = True
                .CheckPathExists = True
                .Filter = BRIROTECTextControl.DocumentFilter
                .FilterIndex = 1
                .InitialDirectory = Common.AppPath()
                .Multiselect = False
                .ReadOnlyChecked = False
                .ShowHelp = False
                .ShowReadOnly = False
                .ValidateNames = True
            End With

            '** set up a variable for the type of file being opened
            Dim fileType As StreamType

            Select Case openDialog.ShowDialog(Me.TopLevelControl)
                '***********************************************************
                Case DialogResult.OK
                    ' DoEvents runs queued window messages, such as repaints of the area the
                    ' dialog covered, before loading starts.
                    Application.DoEvents()

                    fileName = openDialog.FileName
                    Select Case openDialog.FilterIndex
                        Case 1
                            fileType = StreamType.InternalUnicodeFormat
                    End Select
                    Return Me.OpenDocument(fileName, fileType)
                    '***********************************************************
                Case Else
                    '** do nothing if user clicked "Cancel"
                    Application.DoEvents()
                    Return DialogResult.Cancel
                    '***********************************************************
            End Select

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function OpenDocument(ByVal filePath As String, ByVal fileType As StreamType) As DialogResult
        ' Loads only when FileTypeConfirmed accepts the extension for the stream type; otherwise
        ' it warns and returns Cancel. FileTypeConfirmed admits only two stream types. The load
        ' settings are kept, and their margins and page size are copied to the control. A template
        ' stream hands over to OpenTemplate, which loads the file a second time. The two methods
        ' pass each other only the other stream type, so the hand-off never repeats.
        Try
            If Me.FileTypeConfirmed(filePath, fileType, False) Then
                Dim loadSettings As New LoadSettings
                Me.Load(filePath, fileType, loadSettings)
                Me._DocumentLoadSettings = loadSettings
                Me.PageMargins = Me._DocumentLoadSettings.PageMargins
                Me.PageSize = Me._DocumentLoadSettings.PageSize
                Me._IsNew = False
                Me._IsDirty = False
                Me._IsLoading = False
                Me._IsMergedDocument = False

                Select Case fileType
                    Case StreamType.InternalUnicodeFormat
                        Me._IsTemplate = False

                    Case StreamType.InternalFormat
                        Return OpenTemplate(filePath, fileType)
                End Select

                '** raise the event
                RaiseEvent DocumentOpened(Me, IIf(fileType = StreamType.InternalFormat, True, False))
                Me.Refresh()
                Return DialogResult.OK

            Else
                Return DialogResult.Cancel
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function OpenTemplate() As DialogResult
        ' Uses OpenTemplateDialog and opens its TemplateFile as InternalFormat. Any result other
        ' than OK returns Cancel.
        Try
            Dim openDialog As New OpenTemplateDialog
            Dim templateFile As String = String.Empty

            '** set up a variable for the type of file being opened
            Select Case openDialog.ShowDialog(Me.TopLevelControl)
                '***********************************************************
                Case DialogResult.OK
                    Application.DoEvents()

                    templateFile = openDialog.TemplateFile
                    Return Me.OpenTemplate(templateFile, StreamType.InternalFormat)

                    '***********************************************************
                Case Else
                    '** do nothing if user clicked "Cancel"
                    Application.DoEvents()
                    Return DialogResult.Cancel

                    '***********************************************************
            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function OpenTemplate(ByVal filePath As String, ByVal fileType As StreamType) As DialogResult
        ' Mirrors OpenDocument(path, type) for InternalFormat files: a document stream type is
        ' sent back to OpenDocument. After loading, it also refreshes the shared page-count and
        ' file fields before raising DocumentOpened with True.
        Try
            If Me.FileTypeConfirmed(filePath, fileType, False) Then
                Dim loadSettings As New LoadSettings
                Me.Load(filePath, fileType, loadSettings)
                Me._DocumentLoadSettings = loadSettings
                Me.PageMargins = Me._DocumentLoadSettings.PageMargins
                Me.PageSize = Me._DocumentLoadSettings.PageSize
                Me._IsNew = False
                Me._IsDirty = False
                Me._IsLoading = False
                Me._IsMergedDocument = False

                Select Case fileType
                    Case StreamType.InternalFormat
                        Me._IsTemplate = True

                    Case StreamType.InternalUnicodeFormat
                        Return OpenDocument(filePath, fileType)

                End Select

                '** update the information in the document header
                Me._PageCountField.Text = Me.Pages
                If Me.FileName.Length = 0 Then
                    Me._CurrentFileNameField.Text = Me.DocumentTitle
                    Me._CurrentFilePathField.Text = Me.DocumentTitle
                Else
                    Me._CurrentFileNameField.Text = Me.FileName
                    Me._CurrentFilePathField.Text = Me.FilePath
                End If

                '** raise the event
                RaiseEvent DocumentOpened(Me, IIf(fileType = StreamType.InternalFormat, True, False))
                Me.Refresh()
                Return DialogResult.OK

            Else
                Return DialogResult.Cancel
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function SaveDocument() As DialogResult
        '** save the current document to the current filepath, using the document stream
        If Me.FileTypeConfirmed(Me._DocumentLoadSettings.LoadedFile, StreamType.InternalUnicodeFormat, True) Then
            '** file type right, so use old _documentfile
            Return Me.SaveDocument(Me._DocumentLoadSettings.LoadedFile, Me._DocumentLoadSettings.LoadedStreamType)
        Else
            ' Reached when the loaded file, checked silently, is not a .doc matching
            ' InternalUnicodeFormat. That covers a new document with no file, an opened template,
            ' and a merged document whose settings still name the template. The empty path sends
            ' it through the save-as flow.
            Return Me.SaveDocument("", StreamType.InternalUnicodeFormat)
        End If
    End Function

    '---------------------------------------------------------------------------
    Public Function SaveDocument(ByVal filePath As String, ByVal fileType As StreamType) As DialogResult
        ' With an empty path, runs a save-as flow that ends by calling this method again with the
        ' chosen name. With a path, it saves directly. When Common.Template is Nothing, the user
        ' may first attach the document to a project. When it is set, the direct save also records
        ' the file in the database's associated document list. Every direct save writes the file,
        ' raises DocumentSaved and reopens the file through OpenDocument, whose result is
        ' returned.
        Try
            ' Treats a Nothing path like an empty one, so the Length test below is always safe.
            If IsNothing(filePath) Then filePath = String.Empty

            If filePath.Length = 0 Then
                Dim saveAsDialog As New SaveFileDialog
                Dim newFileName As String = String.Empty
                Dim newFileType As StreamType

                ' Save-as only runs when Common.Template is Nothing. With Template set and an
                ' empty path, no branch runs and the function returns DialogResult.None.
                If IsNothing(Common.Template) = True Then
                    '** ask the user if they want to attach the document to an existing project
                    Select Case MessageBox.Show("Would you like to attach this document to a project?", _
                        "Attach Document", MessageBoxButtons.YesNoCancel, _
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        '***********************************************************
                        Case DialogResult.Yes
                            '** find out under which project to save the new document
                            Dim selectProjectDialog As New AttachDocumentDialog
                            Dim projectDir As String = String.Empty
                            Dim renameFile As String = String.Empty

                            selectProjectDialog.DatabasePath = Database.BackendPath

                            '** prompt for a new filename
                            Select Case selectProjectDialog.ShowDialog(Me.TopLevelControl)
                                '***********************************************************
                                Case DialogResult.OK
                                    Application.DoEvents()

                                    '** set up a save dialog to get a new filename
                                    projectDir = System.IO.Path.Combine(System.IO.Path.GetDirectoryName _
                                        (selectProjectDialog.DatabasePath), "Associated Documents" & System.IO.Path.DirectorySeparatorChar & _
                                        selectProjectDialog.ProjectID)

                                    '** if the directory doesn't exist, create it
                                    If System.IO.Directory.Exists(projectDir) = False Then
                                        ' The project folder is the database's directory plus
                                        ' "Associated Documents" and the project ID; project 42,
                                        ' for example, gives Associated Documents\42 there. The
                                        ' folder is created when missing, and the save dialog
                                        ' opens in it.
                                        System.IO.Directory.CreateDirectory(projectDir)
                                    End If

                                    '** set up the save dialog
                                    With saveAsDialog
                                        .AddExtension = True
                                        .CheckFileExists = False
                                        .CheckPathExists = True
                                        .CreatePrompt = False
                                        .FileName = filePath
                                        .Filter = BRIROTECTextControl.DocumentFilter
                                        .InitialDirectory = projectDir
                                        .OverwritePrompt = True
                                        .ValidateNames = True
                                    End With

                                    '** prioritize using the correct stream type
                                    Select Case fileType
                                        Case StreamType.InternalUnicodeFormat
                                            ' Only InternalUnicodeFormat selects filter 1, the
                                            ' single filter offered.
                                            saveAsDialog.FilterIndex = 1
                                    End Select

                                    '** get the new filepath and file type information
                                    Select Case saveAsDialog.ShowDialog(Me.TopLevelControl)
                                        '***********************************************************
                                        Case DialogResult.OK
                                            ' The recursive SaveDocument below receives a
                                            ' non-empty name, so it takes the direct-save branch.
                                            ' It writes the file, reopens it and returns OK before
                                            ' the copy and the database attachment happen.
                                            Application.DoEvents()

                                            '** get the file name
                                            newFileName = saveAsDialog.FileName

                                            '** get the file type
                                            Select Case saveAsDialog.FilterIndex
                                                Case 1
                                                    newFileType = StreamType.InternalUnicodeFormat
                                            End Select

                                            ' renameFile keeps the chosen file name but places it
                                            ' in the project folder, whatever folder the user
                                            ' picked in the dialog.
                                            renameFile = System.IO.Path.Combine(projectDir, _
                                                    System.IO.Path.GetFileName(newFileName))

                                            ' This question concerns the copy inside the project
                                            ' folder. The dialog's own overwrite prompt only
                                            ' covered the path the user picked.
                                            If System.IO.File.Exists(renameFile) Then
                                                '** ask the user if they want to overwrite the existing project associations
                                                If MessageBox.Show(renameFile & " already exists." & _
                                                        System.Environment.NewLine & _
                                                        "Would you like to replace it?", "Save As", _
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Warning, _
                                                        MessageBoxDefaultButton.Button2) = DialogResult.No Then
                                                    Return DialogResult.Cancel
                                                End If

                                            End If

                                            '** save away THIS document to the locations
                                            Select Case SaveDocument(newFileName, newFileType)
                                                '***********************************************************
                                                Case DialogResult.OK
                                                    ' Directories are compared in lower case, so a
                                                    ' difference in letter case alone is not treated as
                                                    ' another folder. A file saved elsewhere is copied
                                                    ' in, overwriting any earlier copy.
                                                    If Not System.IO.Path.GetDirectoryName(newFileName.ToLower).Equals(projectDir.ToLower) Then
                                                        '** copy the file from the current directory to the new directory
                                                        System.IO.File.Copy(newFileName, renameFile, True)
                                                    End If

                                                    '***********************************************************
                                                    Return Database.AttachAssociatedDocument( _
                                                        selectProjectDialog.DatabasePath, _
                                                        renameFile, _
                                                        selectProjectDialog.ProjectID, _
                                                        0, Database.AssociatedDocumentOwner.Other, "Attached by BRIROTEC Word")
                                                    '***********************************************************

                                                Case DialogResult.Cancel
                                                    Return DialogResult.Cancel

                                            End Select
                                            '***********************************************************
                                        Case Else
                                            '** do nothing if user clicked "Cancel"
                                            Application.DoEvents()
                                            Return DialogResult.Cancel
                                            '***********************************************************
                                    End Select
                                    '***********************************************************


                                Case DialogResult.Cancel
                                    Application.DoEvents()
                                    Return DialogResult.Cancel

                            End Select
                            '***********************************************************

                        Case DialogResult.No
                            '** set up the save dialog
                            With saveAsDialog
                                ' Plain save-as in the application folder, with no project
                                ' attachment. The chosen name goes back through this method's
                                ' direct-save branch.
                                .AddExtension = True
                                .CheckFileExists = False
                                .CheckPathExists = True
                                .CreatePrompt = False
                                .FileName = filePath
                                .Filter = BRIROTECTextControl.DocumentFilter
                                .InitialDirectory = Common.AppPath()
                                .OverwritePrompt = True
                                .ValidateNames = True
                            End With

                            '** prioritize using the correct stream type
                            Select Case fileType
                                Case StreamType.InternalUnicodeFormat
                                    saveAsDialog.FilterIndex = 1
                            End Select

                            '** get the new filepath and file type information
                            Select Case saveAsDialog.ShowDialog(Me.TopLevelControl)
                                '***********************************************************
                                Case DialogResult.OK
                                    Application.DoEvents()

                                    '** get the file name
                                    newFileName = saveAsDialog.FileName

                                    '** get the file type
                                    Select Case saveAsDialog.FilterIndex
                                        Case 1
                                            newFileType = StreamType.InternalUnicodeFormat
                                    End Select

                                    '** continue saving the document
                                    Return SaveDocument(newFileName, newFileType)

                                    '***********************************************************
                                Case Else
                                    '** do nothing if user clicked "Cancel"
                                    Application.DoEvents()
                                    Return DialogResult.Cancel
                                    '***********************************************************
                            End Select

                        Case DialogResult.Cancel
                            Return DialogResult.Cancel

                        Case DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore
                            '** do nothing

                    End Select

                End If

            Else
                ' Both branches write the file the same way. When Common.Template is set, the
                ' second branch then attaches the file to the template's project in the database.
                If IsNothing(Common.Template) = True Then
                    If Me.FileTypeConfirmed(filePath, fileType, False) Then

                        '*** first save ***
                        Dim saveSettings As New SaveSettings
                        ' The shared file fields receive the target name and path before Save, so
                        ' the written file already carries them.
                        Me._CurrentFileNameField.Text = System.IO.Path.GetFileName(filePath)
                        Me._CurrentFilePathField.Text = filePath

                        ' SaveSettings is passed empty. Because OpenDocument reloads the file
                        ' afterwards, the load settings, title and flags then describe the saved
                        ' file.
                        Me.Save(filePath, fileType, saveSettings)

                        '** update other files
                        Me._IsNew = False
                        Me._IsDirty = False
                        RaiseEvent DocumentSaved(Me)

                        Return OpenDocument(filePath, fileType)
                    Else
                        Return DialogResult.Cancel
                    End If

                Else
                    If Me.FileTypeConfirmed(filePath, fileType, False) Then

                        '*** first save ***
                        Dim saveSettings As New SaveSettings
                        Me._CurrentFileNameField.Text = System.IO.Path.GetFileName(filePath)
                        Me._CurrentFilePathField.Text = filePath

                        Me.Save(filePath, fileType, saveSettings)

                        '** update other files
                        Me._IsNew = False
                        Me._IsDirty = False
                        RaiseEvent DocumentSaved(Me)

                        '*** add document to Associated Document list

                        '* find the name related to the template
                        Dim templateList As DatabaseDataset.TemplateListDataTable = Database.GetTemplateList _
                                (Common.Template.DatabasePath & "\Backend.mdb", Common.Template.TemplateType)
                        ' The attachment label is the description of the template-list row whose
                        ' file name matches the template's, compared case-insensitively. Without a
                        ' match, the template file path itself is used.
                        Dim templateName As String = Common.Template.TemplateFile

                        For Each aTemplate As DatabaseDataset.TemplateListRow In templateList
                            If aTemplate.Filename.ToLower.Equals( _
                                    System.IO.Path.GetFileName(Common.Template.TemplateFile).ToLower) Then
                                templateName = aTemplate.Description
                                Exit For
                            End If
                        Next aTemplate

                        ' Template types 0, 1, 2, 3 and 5 all attach the file name to the project
                        ' under the template label. Type 4 attaches it to the invoice labelled
                        ' "Invoice #: " plus the ID, so invoice 17 gives "Invoice #: 17". Any
                        ' other type passes the full path instead of the file name. The database
                        ' is Backend.mdb in the template's DatabasePath.
                        Select Case Common.Template.TemplateType
                            Case 0
                                '** projectvendor
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", System.IO.Path.GetFileName(filePath), _
                                        Common.Template.ProjectID, 0, Database.AssociatedDocumentOwner.Project, templateName)
                            Case 1
                                '** brirotec defaults
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", System.IO.Path.GetFileName(filePath), _
                                        Common.Template.ProjectID, 0, Database.AssociatedDocumentOwner.Project, templateName)
                            Case 2
                                '** projectivendor
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", System.IO.Path.GetFileName(filePath), _
                                        Common.Template.ProjectID, 0, Database.AssociatedDocumentOwner.Project, templateName)
                            Case 3
                                '** project
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", System.IO.Path.GetFileName(filePath), _
                                        Common.Template.ProjectID, 0, Database.AssociatedDocumentOwner.Project, templateName)
                            Case 4
                                '** invoice
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", System.IO.Path.GetFileName(filePath), _
                                        Common.Template.ProjectID, Common.Template.InvoiceID, Database.AssociatedDocumentOwner.Invoice, _
                                        "Invoice #: " & Common.Template.InvoiceID)
                            Case 5
                                '** progress report
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", System.IO.Path.GetFileName(filePath), _
                                        Common.Template.ProjectID, 0, Database.AssociatedDocumentOwner.Project, templateName)
                            Case Else
                                Database.AttachAssociatedDocument(Common.Template.DatabasePath & _
                                        "\Backend.mdb", filePath, Common.Template.ProjectID, 0, _
                                        Database.AssociatedDocumentOwner.Project, templateName)
                        End Select

                        Return OpenDocument(filePath, fileType)
                    Else
                        Return DialogResult.Cancel
                    End If
                End If

            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function SaveTemplate() As DialogResult
        ' Saves over the loaded file with its loaded stream type. When no file path is recorded,
        ' SaveTemplate(path, type) takes the save-as flow.
        Return SaveTemplate(Me._DocumentLoadSettings.LoadedFile, Me._DocumentLoadSettings.LoadedStreamType)
    End Function

    '---------------------------------------------------------------------------
    Public Function SaveTemplate(ByVal filePath As String, ByVal fileType As StreamType) As DialogResult
        ' Save-as builds the path from the dialog: the database's directory, a fixed Templates
        ' subfolder, and the template name plus .ptt. OkToAttachTemplate decides what happens
        ' next. On Yes, the existing database entry is deleted first; on OK, the template is
        ' attached fresh; on Cancel, the save stops. The recursive call takes the direct branch.
        ' Only when it returns OK is the template recorded in the database.
        Try
            If IsNothing(filePath) Then filePath = String.Empty

            If filePath.Length = 0 Then
                '** save a new template
                Dim saveAsDialog As New SaveTemplateDialog
                Select Case saveAsDialog.ShowDialog(Me.TopLevelControl)
                    '***********************************************************
                    Case DialogResult.OK
                        '** set up the template path
                        Dim templateFilePath As String
                        templateFilePath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName _
                                (saveAsDialog.DatabasePath), "MidaRix Support\Templates\" & _
                                saveAsDialog.TemplateName & ".ptt")

                        '** check to see if template exists in database
                        Select Case Database.OkToAttachTemplate(saveAsDialog.DatabasePath, templateFilePath)
                            '***********************************************************
                            Case DialogResult.Yes
                                '** delete existing template and attach anew
                                Database.DeleteDatabaseTemplate( _
                                    saveAsDialog.DatabasePath, _
                                    System.IO.Path.GetFileName(templateFilePath), False)

                                If SaveTemplate(templateFilePath, StreamType.InternalFormat) = DialogResult.OK Then
                                    Return Database.AttachDatabaseTemplate( _
                                            saveAsDialog.DatabasePath, templateFilePath, _
                                            saveAsDialog.TemplateDescription, _
                                            saveAsDialog.TemplateType)
                                Else
                                    Return DialogResult.Cancel
                                End If

                                '***********************************************************
                            Case DialogResult.OK
                                '** attach template
                                If SaveTemplate(templateFilePath, StreamType.InternalFormat) = DialogResult.OK Then
                                    Return Database.AttachDatabaseTemplate( _
                                            saveAsDialog.DatabasePath, templateFilePath, _
                                            saveAsDialog.TemplateDescription, _
                                            saveAsDialog.TemplateType)
                                Else
                                    Return DialogResult.Cancel
                                End If

                                '***********************************************************
                            Case DialogResult.Cancel
                                Return DialogResult.Cancel

                            Case DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore
                                '** do nothing

                        End Select
                        '***********************************************************
                    Case Else
                        '** do nothing if user clicked "Cancel"
                        Application.DoEvents()
                        Return DialogResult.Cancel
                End Select

            Else
                ' The direct save refuses a path whose extension does not fit the stream type,
                ' such as a .doc path with InternalFormat. After saving, the file is reopened as a
                ' template.
                If Me.FileTypeConfirmed(filePath, fileType, False) Then
                    Dim saveSettings As New SaveSettings
                    Me._CurrentFileNameField.Text = System.IO.Path.GetFileName(filePath)
                    Me._CurrentFilePathField.Text = filePath

                    Me.Save(filePath, fileType, saveSettings)

                    '** update other files
                    Me._IsNew = False
                    Me._IsDirty = False
                    RaiseEvent DocumentSaved(Me)

                    Return OpenTemplate(filePath, fileType)
                Else
                    Return DialogResult.Cancel
                End If
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function SaveDocumentAsTemplate() As DialogResult
        '   merges will have already been reset
        Return SaveTemplate("", StreamType.InternalFormat)
    End Function

    '---------------------------------------------------------------------------
    Public Function SaveDocumentAs() As DialogResult
        ' Always goes through the save-as flow with the document stream type, even when a file is
        ' already loaded.
        Return SaveDocument("", StreamType.InternalUnicodeFormat)
    End Function

    '---------------------------------------------------------------------------
    Public Sub PrintDocument()
        ' Prints without preview; Ctrl+P in ProcessCmdKey uses the same call.
        Me.PrintDocument(False)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub PrintDocument(ByVal preview As Boolean)
        ' Refreshes the shared fields and every doc_ field in the document, so page count and file
        ' name are current on paper. A preview hands this control and a PrintDocument built from
        ' its page settings to the preview dialog. Printing shows the standard print dialog with
        ' print-to-file, selection and page-range options, then copies the chosen printer settings
        ' onto that same PrintDocument before Print.
        Try
            '** update all fields inside the document
            Me._PageCountField.Text = Me.Pages
            If Me.FileName.Length = 0 Then
                Me._CurrentFileNameField.Text = Me.DocumentTitle
                Me._CurrentFilePathField.Text = Me.DocumentTitle
            Else
                Me._CurrentFileNameField.Text = Me.FileName
                Me._CurrentFilePathField.Text = Me.FilePath
            End If
            pUpdateDocumentFields(Me)
            Me.Refresh()

            '** check if we are asking for preview
            If preview Then
                Dim previewDialog As New PrintPreviewDialog
                previewDialog.Show(Me, _
                        Me.pGetPrintDocument(Me))
            Else
                '** no preview, so just print the document
                '** create the print dialog
                Dim printDialog As New System.Windows.Forms.PrintDialog

                '** set up the printdialog
                printDialog.AllowPrintToFile = True
                printDialog.AllowSelection = True
                printDialog.AllowSomePages = True

                '** create a new print document for this application
                Dim document As PrintDocument = Me.pGetPrintDocument(Me)
                printDialog.Document = document

                '** launch the dialog
                If printDialog.ShowDialog(Me) = DialogResult.OK Then
                    '** set up the printer settings
                    document.PrinterSettings = printDialog.PrinterSettings

                    '** print
                    Try
                        Me.Print(document)
                    Catch
                        'cancel button on printing
                    End Try
                End If
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Function ExportToPDF() As DialogResult
        Try
            ' Calls the base Save overload that takes only a stream type, with AdobePDF, and
            ' returns its DialogResult. No file name is supplied here.
            ExportToPDF = Me.Save(StreamType.AdobePDF)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

#End Region

    Public Sub PageSetup()
        ' Seeds the page setup dialog with the current paper size, which pGetPaperSize normalises
        ' to portrait. The orientation comes from PageSize, and the current margins are added. On
        ' OK, PageSize is rebuilt from the chosen paper and PageMargins from the dialog's margins.
        Try
            Dim isLandscape As Boolean = Me.PageSize.Width > Me.PageSize.Height
            Dim setup As New System.Windows.Forms.PageSetupDialog
            Dim margins As New Printing.Margins

            With setup
                .AllowPrinter = True
                .PageSettings = New PageSettings
                .PageSettings.PaperSize = Me.pGetPaperSize(Me)
                .PageSettings.Landscape = isLandscape
            End With

            If RegionInfo.CurrentRegion.IsMetric AndAlso System.Type.GetType("Mono.Runtime") Is Nothing Then ' Windows' dialog only; Mono's converts itself
                ' Example: a margin of 100 becomes 1000 / 2.54 = 393.7, which is stored as 394
                ' because Margins holds integers.
                margins.Left = Me.PageMargins.Left * 10 / 2.54
                margins.Right = Me.PageMargins.Right * 10 / 2.54
                margins.Top = Me.PageMargins.Top * 10 / 2.54
                margins.Bottom = Me.PageMargins.Bottom * 10 / 2.54
            Else
                margins.Left = Me.PageMargins.Left
                margins.Right = Me.PageMargins.Right
                margins.Top = Me.PageMargins.Top
                margins.Bottom = Me.PageMargins.Bottom
            End If

            setup.PageSettings.Margins = margins

            If setup.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then
                '** apply the new text margins and page settings
                isLandscape = setup.PageSettings.Landscape
                If isLandscape Then
                    ' For landscape, the paper's height becomes the page width, reversing the swap
                    ' pGetPaperSize made.
                    Me.PageSize = New Size(setup.PageSettings.PaperSize.Height, setup.PageSettings.PaperSize.Width)
                Else
                    Me.PageSize = New Size(setup.PageSettings.PaperSize.Width, setup.PageSettings.PaperSize.Height)
                End If

                With setup.PageSettings.Margins
                    ' The TX PageMargins constructor takes left, top, right, bottom, which is why
                    ' the order differs from the Printing.Margins call in pGetPrintDocument.
                    Me.PageMargins = New TXTextControl.PageMargins(.Left, _
                            .Top, .Right, .Bottom)
                End With
            End If

            Application.DoEvents()

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Function ConfirmChangesSaved() As DialogResult
        ' Returns Yes when there is nothing to ask: the document is clean, or Common.Template has
        ' TemplateType 1, which is never prompted for. Otherwise the user is asked. Yes returns
        ' SaveDocument's result, No returns OK, and Cancel returns Cancel. The callers proceed on
        ' Yes, No or OK, so a save the user cancels comes back as Cancel and stops them.
        Try
            Dim isBlankDBTemplate As Boolean = False
            If Not IsNothing(Common.Template) Then
                isBlankDBTemplate = (Common.Template.TemplateType = 1)
            End If

            If Me._IsDirty And Not isBlankDBTemplate Then
                Select Case MessageBox.Show("Would you like to save your changes?", _
                        "Save Changes - " & Me.DocumentTitle, MessageBoxButtons.YesNoCancel, _
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                    Case DialogResult.Yes
                        '** prompt to save the current document
                        Application.DoEvents()
                        Dim thing = Me.SaveDocument
                        Return thing
                    Case DialogResult.No
                        Application.DoEvents()
                        Return DialogResult.OK
                    Case DialogResult.Cancel
                        Application.DoEvents()
                        Return DialogResult.Cancel
                    Case DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore
                        '** do nothing
                End Select
            Else
                Return DialogResult.Yes
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FileTypeConfirmed(ByVal filePath As String, _
            ByVal fileType As StreamType, _
            Optional ByVal SuppressMsg As Boolean = False) As Boolean
        ' Compares the lower-cased extension with the stream type: .doc needs
        ' InternalUnicodeFormat, .ptt and .pts need InternalFormat, and anything else fails.
        ' Example: report.DOC with InternalUnicodeFormat passes. report.doc with InternalFormat
        ' fails and shows a warning naming the path and the expected type, unless SuppressMsg is
        ' True. After an exception, the error is raised and False is returned.
        Dim valid As Boolean = True

        Try
            '** confirm the file type
            Select Case LCase(System.IO.Path.GetExtension(filePath))
                Case ".doc"
                    '** check against fileType
                    valid = (fileType = StreamType.InternalUnicodeFormat)

                Case ".ptt", ".pts"
                    '** check against fileType
                    valid = (fileType = StreamType.InternalFormat)

                Case Else
                    '** invalid file type
                    valid = False
            End Select

            '** show a message if there was an invalid file load/save
            If valid = False Then
                Dim message As New StringBuilder
                message.Append("The file '" & filePath & "' does not match the ")

                Select Case fileType
                    Case StreamType.InternalUnicodeFormat
                        message.Append("BRIROTEC Word Document file type.")
                    Case StreamType.InternalFormat
                        message.Append("BRIROTEC Word Template or BRIROTEC Word Section file type.")
                End Select

                If SuppressMsg = False Then
                    MessageBox.Show(message.ToString, "Invalid File Type", MessageBoxButtons.OK, _
                        MessageBoxIcon.Warning)
                End If
                Application.DoEvents()
            End If

            Return valid

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Sub Undo()
        ' Declared without Overrides, so calls made through a plain TextControl reference run the
        ' base method and raise no UpdateEditMenu. The same holds for the other edit wrappers
        ' below.
        MyBase.Undo()
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub Redo()
        MyBase.Redo()
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub Cut()
        MyBase.Cut()
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub Copy()
        MyBase.Copy()
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub Paste()
        MyBase.Paste()
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub Delete()
        ' Overlapping fields go first, then MyBase.Clear deletes the selected text. With only a
        ' caret, the field around the caret is removed as well.
        Me.pDeleteSelectedFields()
        MyBase.Clear()

        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub SelectAll()
        MyBase.SelectAll()
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Public Sub ToggleHeaderFooter(ByVal deactivate As Boolean)
        ' deactivate True turns header/footer editing off and closes the active one. False turns
        ' editing on and activates one. With none present, a header and footer are created and the
        ' header opened; otherwise the last one used opens, else the first-page header, else the
        ' main header. The flag is set first, because OnHeaderFooterActivated immediately closes
        ' anything activated while it is False.
        Try
            Me._ViewHeadersFooters = Not deactivate

            If deactivate Then
                If Not IsNothing(Me._CurrentHeaderFooter) Then
                    Me._CurrentHeaderFooter.Deactivate()
                End If
            Else
                If MyBase.HeadersAndFooters.Count = 0 Then
                    MyBase.HeadersAndFooters.Styles = HeaderFooterStyles.None
                    MyBase.HeadersAndFooters.Add(HeaderFooterType.Header)
                    MyBase.HeadersAndFooters.Add(HeaderFooterType.Footer)
                    MyBase.HeadersAndFooters.GetItem(HeaderFooterType.Header).Activate()
                Else
                    If Not IsNothing(Me._LastActiveHeaderFooter) Then
                        Me._LastActiveHeaderFooter.Activate()
                    Else
                        If Not IsNothing(MyBase.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader)) Then
                            MyBase.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader).Activate()
                        Else
                            MyBase.HeadersAndFooters.GetItem(HeaderFooterType.Header).Activate()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub SwitchHeaderFooter()
        ' Jumps between the header and footer of the same kind, first-page or regular. Nothing
        ' happens when none is active.
        If IsNothing(Me._CurrentHeaderFooter) Then Exit Sub

        Select Case Me._CurrentHeaderFooter.Type
            Case HeaderFooterType.FirstPageHeader
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.FirstPageFooter).Activate()
            Case HeaderFooterType.FirstPageFooter
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.FirstPageHeader).Activate()
            Case HeaderFooterType.Header
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.Footer).Activate()
            Case HeaderFooterType.Footer
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.Header).Activate()
        End Select
    End Sub

    '---------------------------------------------------------------------------
    Public Sub MoveToPreviousHeaderFooter()
        ' Steps backwards through the order first-page header, first-page footer, header, footer.
        ' From the header, the step to the first-page footer happens only if that footer exists.
        ' From the first-page header, nothing happens.
        If IsNothing(Me._CurrentHeaderFooter) Then Exit Sub

        Select Case Me._CurrentHeaderFooter.Type
            Case HeaderFooterType.FirstPageHeader
                '*** Top of headers
            Case HeaderFooterType.FirstPageFooter
                '** footer goes back to the first page header
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.FirstPageHeader).Activate()
            Case HeaderFooterType.Header
                '*** header goes back to the first page footer (if any)
                If Not IsNothing(MyBase.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter)) Then
                    MyBase.HeadersAndFooters.GetItem( _
                            HeaderFooterType.FirstPageFooter).Activate()
                End If
            Case HeaderFooterType.Footer
                '*** footer goes back to the header
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.Header).Activate()
        End Select
    End Sub

    '---------------------------------------------------------------------------
    Public Sub MoveToNextHeaderFooter()
        ' Steps forwards through the same order. The regular footer is the last stop and has no
        ' case, so from it nothing happens.
        If IsNothing(Me._CurrentHeaderFooter) Then Exit Sub

        Select Case Me._CurrentHeaderFooter.Type
            Case HeaderFooterType.FirstPageHeader
                '*** goes to first page footer
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.FirstPageFooter).Activate()
            Case HeaderFooterType.FirstPageFooter
                '*** goes to header
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.Header).Activate()
            Case HeaderFooterType.Header
                '*** header to footer
                MyBase.HeadersAndFooters.GetItem( _
                        HeaderFooterType.Footer).Activate()
        End Select
    End Sub

    '---------------------------------------------------------------------------
    Public Sub ZoomToPageWidth()
        Try
            ' Works only in page view. The zoom percentage fits the page width into the control
            ' width less 100 and is clamped to 10..255. Example: width 900 and PageSize.Width 1600
            ' give 800 * 100 / 1600 = 50. The flag is set after ZoomFactor is assigned, because
            ' OnZoomed clears both fit flags; setting it first would be lost if the assignment
            ' raised Zoomed.
            If MyBase.ViewMode = ViewMode.PageView Then
                Dim zoom As Integer = (MyBase.Width - 100) * 100 / _
                        MyBase.PageSize.Width
                If zoom < 10 Then
                    zoom = 10
                ElseIf zoom > 255 Then
                    zoom = 255
                End If

                MyBase.ZoomFactor = zoom

                '** flas thave changed
                Me._IsZoomedPageWidth = True
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub ZoomToWholePage()
        Try
            ' Same scheme by height: the control height less 25 over the page height, clamped to
            ' 10..255. Example: height 525 with PageSize.Height 1000 gives 500 * 100 / 1000 = 50.
            If MyBase.ViewMode = ViewMode.PageView Then
                Dim zoom As Integer = (MyBase.Height - 25) * 100 / _
                        MyBase.PageSize.Height
                If zoom < 10 Then
                    zoom = 10
                ElseIf zoom > 255 Then
                    zoom = 255
                End If
                MyBase.ZoomFactor = zoom

                '** flas thave changed
                Me._IsZoomedWholePage = True
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Function InsertFile() As DialogResult
        Try
            ' Selection.Load without arguments returns a DialogResult. Only OK marks the document
            ' dirty and is passed back as OK; anything else returns Cancel.
            Dim insert As DialogResult = MyBase.Selection.Load()
            If insert = Windows.Forms.DialogResult.OK Then
                Application.DoEvents()
                Me._IsDirty = True
                Return DialogResult.OK
            Else
                Application.DoEvents()
                Return DialogResult.Cancel
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertImage() As Boolean
        Try
            Return MyBase.Images.Add
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertTextFrame() As Boolean
        Try
            ' A 2000 by 1000 frame is placed at the current text position, and the Boolean from
            ' TextFrames.Add is returned.
            Dim textFrame As TextFrame = New TextFrame(New Size(2000, 1000))
            Return MyBase.TextFrames.Add(textFrame, MyBase.InputPosition.TextPosition)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Sub InsertPageBreak()
        Try
            '** go to the start of the next page
            Dim inputPosition As New InputPosition(MyBase.InputPosition.Page + 1, 1, 0)
            MyBase.Selection.Text = Chr(12)
            MyBase.InputPosition = inputPosition
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub InsertAutoText(ByVal autotext As AutoInsertText)
        ' Date and time text goes into the active header's or footer's selection when one is
        ' active, and into the main selection otherwise. It uses the current culture's long date
        ' and time formats. Page, page count, file name and path insertions require an active
        ' header or footer and show a message elsewhere.
        Try
            Select Case autotext
                Case AutoInsertText.CurrentDateTime
                    Dim text As String = Now.ToLongDateString & " " & Now.ToLongTimeString
                    ' Both tests are needed: IsHeaderFooterActive can be True from the
                    ' window-class check while _CurrentHeaderFooter is still Nothing.
                    If Me.IsHeaderFooterActive AndAlso Not IsNothing(Me._CurrentHeaderFooter) Then
                        Me._CurrentHeaderFooter.Selection.Text = text
                    Else
                        MyBase.Selection.Text = text
                    End If

                Case AutoInsertText.CurrentDate
                    Dim text As String = Now.ToLongDateString
                    If Me.IsHeaderFooterActive AndAlso Not IsNothing(Me._CurrentHeaderFooter) Then
                        Me._CurrentHeaderFooter.Selection.Text = text
                    Else
                        MyBase.Selection.Text = text
                    End If

                Case AutoInsertText.CurrentTime
                    Dim text As String = Now.ToLongTimeString
                    If Me.IsHeaderFooterActive AndAlso Not IsNothing(Me._CurrentHeaderFooter) Then
                        Me._CurrentHeaderFooter.Selection.Text = text
                    Else
                        MyBase.Selection.Text = text
                    End If

                Case AutoInsertText.DashPageDash
                    '** make sure we are inside of a header or footer
                    If Not Me.IsHeaderFooterActive Then
                        MessageBox.Show("You can only insert page number fields in a header or footer.")
                    Else
                        ' Writes "-  -", places a page number field at the old Start + 2, then
                        ' moves on by the current page's digit count plus 3. Example: Start 10 on
                        ' page 12 puts the field at 12 and the selection start at 12 + 2 + 3 = 17.
                        Dim newPosition As Integer = Me._CurrentHeaderFooter.Selection.Start + 2
                        Me._CurrentHeaderFooter.Selection.Text = "-  -"

                        Me._CurrentHeaderFooter.Selection.Start = newPosition
                        Me._CurrentHeaderFooter.PageNumberFields.Add( _
                            New PageNumberField(1, NumberFormat.ArabicNumbers))

                        Me._CurrentHeaderFooter.Selection.Start = newPosition + _
                            MyBase.InputPosition.Page.ToString.Length + 3
                    End If

                Case AutoInsertText.PageNumber
                    If Not Me.IsHeaderFooterActive Then
                        MessageBox.Show("You can only insert page number fields in a header or footer.")
                    Else
                        ' The field is added at the header's or footer's selection. The selection
                        ' then moves forward by the current page's digit count plus 1, which is 3
                        ' on page 12.
                        Dim pageNumber As _
                            New PageNumberField(1, NumberFormat.ArabicNumbers)
                        Me._CurrentHeaderFooter.PageNumberFields.Add(pageNumber)

                        With Me._CurrentHeaderFooter.Selection
                            .Start = .Start + (MyBase.InputPosition.Page.ToString.Length + 1)
                        End With

                    End If

                Case AutoInsertText.PageCount
                    If Not Me.IsHeaderFooterActive Then
                        MessageBox.Show("You can only insert page number fields in a header or footer.")
                    Else
                        Me._PageCountField.Name = "doc_PageCount"
                        ' Adds the shared page-count field. OnChanged and the reset and print
                        ' routines keep its text equal to Pages.
                        Me._CurrentHeaderFooter.TextFields.Add(Me._PageCountField)
                    End If

                Case AutoInsertText.PageXofY
                    If Not Me.IsHeaderFooterActive Then
                        MessageBox.Show("You can only insert page number fields in a header or footer.")
                    Else
                        Dim pageNumber As _
                            New PageNumberField(1, NumberFormat.ArabicNumbers)
                        ' Writes "Page  of  ", puts the page number field at the old Start + 5 and
                        ' the shared page-count field at Start + 11. Example: Start 0 gives the
                        ' number at 5 and the count at 11.
                        Dim selectPosition As Integer = Me._CurrentHeaderFooter.Selection.Start + 5

                        Me._PageCountField.Name = "doc_PageCount"

                        Me._CurrentHeaderFooter.Selection.Text = "Page  of  "
                        Me._CurrentHeaderFooter.Selection.Start = selectPosition
                        Me._CurrentHeaderFooter.PageNumberFields.Add(pageNumber)

                        Me._CurrentHeaderFooter.Selection.Start = selectPosition + 6
                        Me._CurrentHeaderFooter.TextFields.Add(Me._PageCountField)
                    End If

                Case AutoInsertText.Filename
                    If Not Me.IsHeaderFooterActive Then
                        MessageBox.Show("You can only insert filename fields in a header or footer.")
                    Else
                        ' File name and path use the shared fields, so their text follows the
                        ' latest open, save or change.
                        Me._CurrentHeaderFooter.TextFields.Add(Me._CurrentFileNameField)
                    End If

                Case AutoInsertText.FilePath
                    If Not Me.IsHeaderFooterActive Then
                        MessageBox.Show("You can only insert file path fields in a header or footer.")
                    Else
                        Me._CurrentHeaderFooter.TextFields.Add(Me._CurrentFilePathField)
                    End If

                    '*********************************************************

            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Formatting visible menu items
    '---------------------------------------------------------------------------
    Public Function FormatCharacter() As DialogResult
        Try
            ' Each Format method below opens one of the TX built-in dialogs and returns its
            ' result. After an exception it reports the error and returns the default result.
            Return Me.FontDialog()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatParagraph() As DialogResult
        Try
            Return Me.ParagraphFormatDialog()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatTabs() As DialogResult
        Try
            Return Me.TabDialog
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatListAttributes() As DialogResult
        Try
            Return Me.ListFormatDialog
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatStyles() As DialogResult
        Try
            Return Me.FormattingStylesDialog
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatImage() As DialogResult
        Try
            ' The image and text frame dialogs need an item at the current position. Without one,
            ' Cancel is returned and no dialog opens.
            If IsNothing(Me.Images.GetItem) Then
                Return DialogResult.Cancel
            Else
                Return Me.ImageAttributesDialog()
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatTextFrame() As DialogResult
        Try
            If IsNothing(Me.TextFrames.GetItem) Then
                Return DialogResult.Cancel
            Else
                Return Me.TextFrameAttributesDialog
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatTextColor() As DialogResult
        Try
            ' The color dialog starts at the selection's current colour, with custom colours
            ' unavailable. Only OK applies the choice; the background colour method below works
            ' the same way.
            Dim colorDialog As New ColorDialog
            With colorDialog
                .AllowFullOpen = False
                .AnyColor = True
                .Color = Me.Selection.ForeColor
                .FullOpen = False
            End With

            Select Case colorDialog.ShowDialog(Me.TopLevelControl)
                Case Windows.Forms.DialogResult.OK
                    Application.DoEvents()
                    Me.Selection.ForeColor = colorDialog.Color
                    Return DialogResult.OK
                Case Else
                    Application.DoEvents()
                    Return DialogResult.Cancel
            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatTextBackgroundColor() As DialogResult
        Try
            Dim colorDialog As New ColorDialog
            With colorDialog
                .AllowFullOpen = False
                .AnyColor = True
                .Color = Me.Selection.TextBackColor
                .FullOpen = False
            End With

            Select Case colorDialog.ShowDialog(Me.TopLevelControl)
                Case Windows.Forms.DialogResult.OK
                    Application.DoEvents()
                    Me.Selection.TextBackColor = colorDialog.Color
                    Return DialogResult.OK
                Case Else
                    Application.DoEvents()
                    Return DialogResult.Cancel
            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function FormatHeadersFooters() As DialogResult
        Try
            ' A missing header and footer pair is created first, because the distance reads below
            ' call GetItem on both. Distances go to the dialog divided by 1440 and are stored
            ' multiplied by 1440. Choosing a different first page adds any missing first-page
            ' header or footer with the same distances; clearing that choice removes them.
            Dim hfDialog As New HeadersFootersDialog

            '** initialize the header and footer
            If MyBase.HeadersAndFooters.Count = 0 Then
                '***********************************************************
                MyBase.HeadersAndFooters.Add(HeaderFooterType.Header)
                MyBase.HeadersAndFooters.Add(HeaderFooterType.Footer)
                '***********************************************************
            End If

            '** launch the form
            With hfDialog
                '***********************************************************
                '** set the form to the right values
                .Header = MyBase.HeadersAndFooters.GetItem(HeaderFooterType.Header).Distance / 1440
                .Footer = MyBase.HeadersAndFooters.GetItem(HeaderFooterType.Footer).Distance / 1440
                .IsFirstPageDifferent = Not IsNothing(MyBase.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader))
            End With

            '***********************************************************
            '** set up the actions
            Select Case hfDialog.ShowDialog(Me.TopLevelControl)
                '* user clicked "OK"
                Case DialogResult.OK
                    Application.DoEvents()

                    '** get the new values
                    MyBase.HeadersAndFooters.GetItem(HeaderFooterType.Header).Distance = _
                        hfDialog.Header * 1440
                    MyBase.HeadersAndFooters.GetItem(HeaderFooterType.Footer).Distance = _
                        hfDialog.Footer * 1440

                    '** check if we want to set the first page as different
                    If hfDialog.IsFirstPageDifferent Then
                        If IsNothing(MyBase.HeadersAndFooters.GetItem( _
                                HeaderFooterType.FirstPageHeader)) Then
                            MyBase.HeadersAndFooters.Add(HeaderFooterType.FirstPageHeader)
                        End If
                        If IsNothing(MyBase.HeadersAndFooters.GetItem( _
                                HeaderFooterType.FirstPageFooter)) Then
                            MyBase.HeadersAndFooters.Add(HeaderFooterType.FirstPageFooter)
                        End If
                        MyBase.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader).Distance = _
                            hfDialog.Header * 1440
                        MyBase.HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter).Distance = _
                            hfDialog.Footer * 1440
                    Else
                        '** remove the items
                        If Not IsNothing(MyBase.HeadersAndFooters.GetItem( _
                                HeaderFooterType.FirstPageHeader)) Then
                            MyBase.HeadersAndFooters.Remove(HeaderFooterType.FirstPageHeader)
                        End If
                        If Not IsNothing(MyBase.HeadersAndFooters.GetItem( _
                                HeaderFooterType.FirstPageFooter)) Then
                            MyBase.HeadersAndFooters.Remove(HeaderFooterType.FirstPageFooter)
                        End If
                    End If

                    Return DialogResult.OK

                    '***********************************************************
                Case Else
                    '** do nothing if user clicked "Cancel"
                    Application.DoEvents()
                    Return DialogResult.Cancel

                    '***********************************************************
            End Select

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Sub IncreaseListIndent()
        Try
            ' Raises the level by one, up to 10, and widens the left indent by one hanging indent.
            ' Numbered lists then cycle their numbering by level: Arabic at 1, 4, 7 and 10,
            ' letters at 2, 5 and 8, Roman at 3, 6 and 9. Example: level 2 becomes 3 and switches
            ' from letters to Roman.
            If MyBase.Selection.ListFormat.Level < 10 Then
                MyBase.Selection.ListFormat.Level += 1
                MyBase.Selection.ListFormat.LeftIndent += _
                    MyBase.Selection.ListFormat.HangingIndent

                '** check the list type
                Select Case MyBase.Selection.ListFormat.Type
                    '** bullets, none, picture, don't need to do anything
                    Case ListType.Bullet, ListType.None, ListType.Picture
                        '** nothing

                        '** numbers contain 1 to many characters (such as outline [1.1] )
                    Case ListType.Numbered
                        '*******************************************************
                        Select Case MyBase.Selection.ListFormat.Level
                            Case 1
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                            Case 2
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.Letters
                                '***************************************************
                            Case 3
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.RomanNumbers
                                '***************************************************
                            Case 4
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                            Case 5
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.Letters
                                '***************************************************
                            Case 6
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.RomanNumbers
                                '***************************************************
                            Case 7
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                            Case 8
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.Letters
                                '***************************************************
                            Case 9
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.RomanNumbers
                                '***************************************************
                            Case 10
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                        End Select
                        '*******************************************************

                End Select

            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub DecreaseListIndent()
        Try
            '** if the list has items to decrease, decrease the list indent
            If MyBase.Selection.ListFormat.Level > 1 Then
                MyBase.Selection.ListFormat.Level -= 1

                MyBase.Selection.ListFormat.LeftIndent -= _
                    MyBase.Selection.ListFormat.HangingIndent

                '** check the list type
                Select Case MyBase.Selection.ListFormat.Type
                    '** bullets, none, picture, don't need to do anything
                    Case ListType.Bullet, ListType.None, ListType.Picture
                        '** nothing

                        '** numbers contain 1 to many characters (such as outline [1.1] )
                    Case ListType.Numbered
                        '*******************************************************
                        Select Case MyBase.Selection.ListFormat.Level
                            Case 1
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                            Case 2
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.Letters
                                '***************************************************
                            Case 3
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.RomanNumbers
                                '***************************************************
                            Case 4
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                            Case 5
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.Letters
                                '***************************************************
                            Case 6
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.RomanNumbers
                                '***************************************************
                            Case 7
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                            Case 8
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.Letters
                                '***************************************************
                            Case 9
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.RomanNumbers
                                '***************************************************
                            Case 10
                                MyBase.Selection.ListFormat.NumberFormat = _
                                    NumberFormat.ArabicNumbers
                                '***************************************************
                        End Select
                        '*******************************************************

                End Select

            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub SpellCheck()
        '** spell check selected text.
        Try
            ' Runs the RapidSpell dialog checker over this control through the adapter wired in
            ' the constructor, then lets queued window messages run.
            Me._SpellCheck.Check()
            Application.DoEvents()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub SpellCheck(ByVal owner As IWin32Window)
        '*** Not Current functional
        '   Doesn't work with a .Net application passed IWin32Window (form.Handle)
        '   This will be another text box in a form
        '   RapidSpell was having fits with that

        Try
            ' Makes the dialog modal to the given owner, then runs the parameterless check.
            Me._SpellCheck.ModalOwner = owner
            Me._SpellCheck.Modal = True
            Me.SpellCheck()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub ThesaurusCheck()
        Try
            ' Opens the thesaurus only when pGetSelectedWordCount finds exactly one word. A bare
            ' caret counts 0, so it gets the message.
            If Me.pGetSelectedWordCount <> 1 Then
                MessageBox.Show("Please select a word to check.", _
                        "Thesaurus Word Check", MessageBoxButtons.OK)
            Else
                Me._ThesaurusCheck.ShowDialog()
            End If
            Application.DoEvents()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub Statistics()
        Try
            ' The statistics dialog receives this control and is shown modal to the top-level
            ' form.
            Dim stats As New DocumentStatisticsDialog(Me)
            stats.ShowDialog(Me.TopLevelControl)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    ' Tables
    '---------------------------------------------------------------------------
    Public Function InsertTable() As DialogResult
        Try
            Dim insertTableDialog As New InsertTableDialog
            Select Case insertTableDialog.ShowDialog(Me.TopLevelControl)
                '***********************************************************
                Case DialogResult.OK
                    Application.DoEvents()
                    ' Adds a table with the dialog's row and column counts. The Boolean from
                    ' Tables.Add becomes OK or Cancel.
                    If Me.Tables.Add(insertTableDialog.Rows, insertTableDialog.Columns) Then
                        Return DialogResult.OK
                    Else
                        Return DialogResult.Cancel
                    End If
                    '***********************************************************
                Case Else
                    '** do nothing if user clicked "Cancel"
                    Application.DoEvents()
                    Return DialogResult.Cancel
                    '***********************************************************
            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertTableColumns() As DialogResult
        Try
            Dim insertDialog As New InsertTableColumnRowDialog
            ' The dialog opens in column mode (False). Value columns are added one at a time on
            ' the chosen side. A failed add does not stop the loop but makes the result Cancel.
            ' Outside a table, Tables.GetItem is Nothing, and the exception it causes is raised
            ' through ErrorOccurred.
            Select Case insertDialog.ShowDialog(Me.TopLevelControl, False)
                '***********************************************************
                Case DialogResult.OK
                    Application.DoEvents()
                    Dim returnValue As DialogResult = DialogResult.OK
                    For x As Integer = 1 To insertDialog.Value
                        If Not Me.Tables.GetItem.Columns.Add(insertDialog.InsertLocation) Then
                            returnValue = DialogResult.Cancel
                        End If
                    Next x
                    Return returnValue
                Case Else
                    '** do nothing if user clicked "Cancel"
                    Application.DoEvents()
                    Return DialogResult.Cancel
            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertTableColumns(ByVal count As Integer, _
            ByVal insertLocation As TableAddPosition) As Boolean
        Try
            Dim returnValue As Boolean = True

            ' Same loop without the dialog. A count of 3 tries three adds and returns False if any
            ' failed; a count of 0 or less adds nothing and returns True.
            For x As Integer = 1 To count
                If Not Me.Tables.GetItem.Columns.Add(insertLocation) Then
                    returnValue = False
                End If
            Next x

            Return returnValue

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertTableRows() As DialogResult
        Try
            Dim insertDialog As New InsertTableColumnRowDialog
            ' Row mode (True). Unlike columns, rows are added in a single call that takes the
            ' count.
            Select Case insertDialog.ShowDialog(Me.TopLevelControl, True)
                '***********************************************************
                Case DialogResult.OK
                    Application.DoEvents()
                    If Me.Tables.GetItem.Rows.Add(insertDialog.InsertLocation, insertDialog.Value) Then
                        Return DialogResult.OK
                    Else
                        Return DialogResult.Cancel
                    End If
                    '***********************************************************
                Case Else
                    '** do nothing if user clicked "Cancel"
                    Application.DoEvents()
                    Return DialogResult.Cancel
                    '***********************************************************
            End Select
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertTableRows(ByVal count As Integer, _
            ByVal insertLocation As TableAddPosition) As Boolean
        Try
            Return Me.Tables.GetItem.Rows.Add(insertLocation, count)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function DeleteTable() As Boolean
        Try
            Return Me.Tables.Remove
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function DeleteColumns() As Boolean
        Try
            ' The column, row and select helpers dereference Tables.GetItem directly. With no
            ' table at the input position, the resulting exception is raised through
            ' ErrorOccurred.
            Return Me.Tables.GetItem.Columns.Remove
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function DeleteRows() As Boolean
        Try
            Return Me.Tables.GetItem.Rows.Remove
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Sub SelectTable()
        Try
            Me.Tables.GetItem.Select()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub SelectCell()
        Try
            Me.Tables.GetItem.Cells.GetItem.Select()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Sub SelectRow()
        Try
            Me.Tables.GetItem.Rows.GetItem.Select()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Public Function FormatTable() As DialogResult
        Try
            Return Me.TableFormatDialog()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    ' Database functions
    '---------------------------------------------------------------------------
    Public Sub ResetDatabaseFields()
        ' Public entry to the selective reset: only dbf_ fields still showing a placeholder are
        ' rewritten, so merged values stay.
        Me.pResetDatabaseFields(False)
    End Sub

    '---------------------------------------------------------------------------
    Public Function GetDatabaseFields() As Collection
        Try
            Return Me.pGetDatabaseFields(Me)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function GetDatabaseSections(ByVal x As Object) As Collection
        ' Returns this control's dbs_ fields in the same order as pGetDatabaseSections(Me): the
        ' body first, then the headers and footers.
        Try
            Dim aTextFields As New Collection

            For Each aField As TextField In Me.TextFields
                If aField.Name.StartsWith("dbs_") Then
                    aTextFields.Add(aField)
                End If
            Next aField

            For Each aHeader As HeaderFooter In Me.HeadersAndFooters
                For Each aField As TextField In aHeader.TextFields
                    If aField.Name.StartsWith("dbs_") Then
                        aTextFields.Add(aField)
                    End If
                Next
            Next aHeader

            GetDatabaseSections = aTextFields
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertDatabaseField(ByVal fieldKey As String) As TextField
        Try
            ' Creates a non-editable, deletable dbf_ field. Its ID is the body field count before
            ' the add, so 3 existing fields give ID 3. Its text is the placeholder for the current
            ' display mode. After a successful add, the field's range is selected, the selection
            ' collapses to the input position, and header/footer editing is toggled to redraw.
            ' Nothing is returned when the add fails or an error occurs.
            Dim field As New TextField

            With field
                .Deleteable = True
                .DoubledInputPosition = False
                .Editable = False
                .Name = "dbf_" & fieldKey
                .ShowActivated = True
                .ID = MyBase.TextFields.Count
            End With

            If Me._ShowDatabaseFields Then
                field.Text = Convert.ToChar(171) & fieldKey & Convert.ToChar(187)
            Else
                field.Text = Convert.ToChar(171) & "#" & Convert.ToChar(187)
            End If

            If MyBase.TextFields.Add(field) Then
                '*** selecting the text field directly didn't work (bug in TX)
                Me.Selection.Start = field.Start - 1
                Me.Selection.Length = field.Length

                MyBase.Selection = New TXTextControl.Selection( _
                        MyBase.InputPosition.TextPosition, 0)

                '*** toggle the header footer's view to "refresh" the screen
                If Me.IsHeaderFooterActive Then
                    Me.ToggleHeaderFooter(False)
                Else
                    Me.ToggleHeaderFooter(True)
                End If

                Return field
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Function InsertDatabaseSection(ByVal sectionKey As String) As TextField
        Try
            ' Same as InsertDatabaseField but for a dbs_ field with doubled markers. The selection
            ' is also collapsed to the input position before the add, so no text is selected when
            ' the field goes in.
            Dim field As New TextField

            With field
                .Deleteable = True
                .DoubledInputPosition = False
                .Editable = False
                .Name = "dbs_" & sectionKey
                .ShowActivated = True
                .ID = MyBase.TextFields.Count
            End With

            If Me._ShowDatabaseSections Then
                field.Text = Convert.ToChar(171) & Convert.ToChar(171) & sectionKey & _
                        Convert.ToChar(187) & Convert.ToChar(187)
            Else
                field.Text = Convert.ToChar(171) & Convert.ToChar(171) & "#" & _
                        Convert.ToChar(187) & Convert.ToChar(187)
            End If

            '*** pseudo merge
            MyBase.Selection = New TXTextControl.Selection( _
                    MyBase.InputPosition.TextPosition, 0)

            If MyBase.TextFields.Add(field) Then
                '*** selecting the text field directly didn't work (bug in TX)
                Me.Selection.Start = field.Start - 1
                Me.Selection.Length = field.Length

                '*** pseudo unmerge
                MyBase.Selection = New TXTextControl.Selection( _
                        MyBase.InputPosition.TextPosition, 0)

                '*** toggle the header footer's view to "refresh" the screen
                If Me.IsHeaderFooterActive Then
                    Me.ToggleHeaderFooter(False)
                Else
                    Me.ToggleHeaderFooter(True)
                End If

                Return field
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Function

    '---------------------------------------------------------------------------
    Public Sub PreviewTemplate(ByVal databasePath As String, ByVal projectSystemID As Integer, _
            ByVal contactID As Integer, ByVal invoiceID As Integer)
        '*************************************************
        Dim printPreview As New PrintPreviewDialog
        ' Builds a merged copy for preview without changing this document. The content goes
        ' through a byte array into a hidden child control, where sections are merged before
        ' fields and the doc_ fields are updated. The copy is then previewed with a PrintDocument
        ' built from its own settings. Finally detaches the forwarding handler and disposes the
        ' hidden control and the preview dialog, even after a failure.
        Dim data() As Byte
        '*************************************************
        Dim textControl As New BRIROTECTextControl
        '*** DO NOT CHANGE THE NUMBER OF FIELDS BEFORE PRINTING PREVIEW
        '   Otherwise, the database merge fields will be in the wrong place
        Try
            ' Errors from the hidden control reach this control's ErrorOccurred through
            ' HiddenControlErrorOccured, with the hidden control as sender.
            AddHandler textControl.ErrorOccurred, AddressOf HiddenControlErrorOccured
            '*************************************************
            textControl.CreateControl()
            ' The copy is made invisible, shrunk to 1 by 1 at -100,-100 and added to this
            ' control's Controls, so it never appears on screen.
            textControl.Visible = False
            textControl.Location = New Point(-100, -100)
            textControl.Size = New Size(1, 1)
            textControl.ViewMode = ViewMode.PageView


            '*************************************************
            Me.Controls.Add(textControl)

            '*************************************************
            '*** Clone the document into the HIDDEN text control
            Me.Save(data, BinaryStreamType.InternalFormat)
            textControl.Load(data, BinaryStreamType.InternalFormat)
            ' Page size and margins come from the stored load settings, not from this control's
            ' current values, so unsaved page setup changes are absent from the preview.
            textControl.PageMargins = Me._DocumentLoadSettings.PageMargins
            textControl.PageSize = Me._DocumentLoadSettings.PageSize

            '*************************************************
            '*** merge the section first so the fields are together logically
            pPopulateDatabaseSections(textControl, databasePath)

            '*** Inserting the database fields
            pPopulateDatabaseFields(textControl, databasePath, _
                    projectSystemID, contactID, invoiceID)

            '*************************************************
            '*** PageNumber and FileName merge fields
            Me.pUpdateDocumentFields(textControl)

            '*************************************************
            ' refresh the screen
            Me.Refresh()

            '*************************************************
            '*** Printing and Printing Preview
            printPreview.ShowDialog(Me, textControl, _
                    Me.pGetPrintDocument(textControl))

            '*************************************************
            '*** Clean up the hidden text control and re-set the control
            Me.Controls.Remove(textControl)

            ' After the preview, the shared page-count field is set back to this control's own
            ' page count.
            Me._PageCountField.Text = Me.Pages
            Me.Refresh()

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        Finally
            RemoveHandler textControl.ErrorOccurred, AddressOf HiddenControlErrorOccured

            textControl.Dispose()
            textControl = Nothing

            printPreview.Dispose()
            printPreview = Nothing
        End Try
        '*************************************************
    End Sub

    '---------------------------------------------------------------------------
    Public Sub DatabaseMerge(ByVal templateFile As String, ByVal databasePath As String, _
            ByVal projectSystemID As Integer, ByVal contactID As Integer, ByVal invoiceID As Integer)
        ' Loads a template into this control, merges sections and fields from the database and
        ' updates the doc_ fields. The result is saved to a temporary file in the Unicode document
        ' format and loaded back. The flags then mark it as merged, clean and not new.
        ' _DocumentLoadSettings keeps the template's settings, so FilePath still names the
        ' template and the parameterless SaveDocument goes to save-as. GetTempFileName creates the
        ' file at once, so Finally deletes it even when the template is rejected.
        Dim tempFile As String = System.IO.Path.GetTempFileName
        Try
            '** confirm correct file type
            If Me.FileTypeConfirmed(templateFile, StreamType.InternalFormat, False) Then
                Dim loadSettings As New LoadSettings
                Me.Load(templateFile, StreamType.InternalFormat, loadSettings)
                Me._DocumentLoadSettings = loadSettings
                Me.PageMargins = Me._DocumentLoadSettings.PageMargins
                Me.PageSize = Me._DocumentLoadSettings.PageSize

                Me.pPopulateDatabaseSections(Me, databasePath)

                '*** Inserting the database fields
                Me.pPopulateDatabaseFields(Me, databasePath, projectSystemID, contactID, invoiceID)

                '*************************************************
                '*** PageNumber and FileName merge fields
                Me.pUpdateDocumentFields(Me)

                '*** load the settings into our current document
                loadSettings = New LoadSettings
                Me.Save(tempFile, StreamType.InternalUnicodeFormat)
                Me.Load(tempFile, StreamType.InternalUnicodeFormat, loadSettings)
                Me.PageMargins = Me._DocumentLoadSettings.PageMargins
                Me.PageSize = Me._DocumentLoadSettings.PageSize
                Me._IsNew = False
                Me._IsDirty = False
                Me._IsLoading = False
                Me._IsTemplate = False
                Me._IsMergedDocument = True

                '** raise the event
                RaiseEvent DocumentOpened(Me, False)
                Me.Refresh()
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        Finally
            If System.IO.File.Exists(tempFile) Then System.IO.File.Delete(tempFile)
        End Try
    End Sub

    ''' <summary>
    ''' Forwards errors from PreviewTemplate's hidden control, keeping that control as the sender.
    ''' </summary>
    Private Sub HiddenControlErrorOccured(ByVal sender As Object, ByVal ex As System.Exception)
        RaiseEvent ErrorOccurred(sender, ex)
    End Sub

#End Region

#Region " Shadowed Procedures "

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnChanged(ByVal e As EventArgs)
        ' The base handler runs first. Once loading is over, each change marks the document dirty
        ' and refreshes the shared page-count and file fields.
        MyBase.OnChanged(e)
        Try
            If Me._IsLoading = False Then
                Me._IsDirty = True

                '** update the screen items
                Me._PageCountField.Text = Me.Pages
                If Me.FileName.Length = 0 Then
                    Me._CurrentFileNameField.Text = Me.DocumentTitle
                    Me._CurrentFilePathField.Text = Me.DocumentTitle
                Else
                    Me._CurrentFileNameField.Text = Me.FileName
                    Me._CurrentFilePathField.Text = Me.FilePath
                End If
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        ' Re-applies the page-width or whole-page fit after each resize. The page-width fit is
        ' checked first.
        MyBase.OnResize(e)
        Try
            If Me._IsZoomedPageWidth Then
                ZoomToPageWidth()
            Else
                If Me._IsZoomedWholePage Then
                    ZoomToWholePage()
                End If
            End If
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnHeaderFooterActivated(ByVal e As HeaderFooterEventArgs)
        ' Records the header or footer as both current and last active. With viewing off, it is
        ' deactivated at once, the current one is cleared, the menu is told to close, and the base
        ' handler is skipped. With viewing on, the menu is told one is open and the base handler
        ' runs.
        Try
            '** close header and footer if we are told to.  When off, the cursor won't show in the textcontrol
            Me._CurrentHeaderFooter = e.HeaderFooter
            Me._LastActiveHeaderFooter = e.HeaderFooter

            If Me._ViewHeadersFooters = False Then
                e.HeaderFooter.Deactivate()
                Me._CurrentHeaderFooter = Nothing

                '** update the header/footer menu
                RaiseEvent UpdateHeaderFooterMenu(Me, True)
            Else
                '** update the header/footer menu
                RaiseEvent UpdateHeaderFooterMenu(Me, False)
                MyBase.OnHeaderFooterActivated(e)
            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnHeaderFooterDeactivated(ByVal e As HeaderFooterEventArgs)
        Try
            ' Clears the current header or footer but keeps _LastActiveHeaderFooter, which
            ' ToggleHeaderFooter reopens later.
            Me._CurrentHeaderFooter = Nothing
            RaiseEvent UpdateHeaderFooterMenu(Me, True)
            MyBase.OnHeaderFooterDeactivated(e)
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnZoomed(ByVal e As System.EventArgs)
        ' Every Zoomed notification clears both fit flags, so OnResize stops refitting. The Zoom
        ' methods set their own flag again after assigning ZoomFactor.
        Try
            '*************************************************
            '*** Changes the flags if the zoom event was triggered
            Me._IsZoomedPageWidth = False
            Me._IsZoomedWholePage = False
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' The base handler runs first. Only the right button raises an event here:
        ' TableRightClicked when Tables.GetItem reports a table at the input position,
        ' TextRightClicked otherwise. Both carry the click point in client coordinates.
        MyBase.OnMouseDown(e)
        Try
            If CType(e.Button, MouseButtons) = MouseButtons.Right Then
                If IsNothing(Me.Tables.GetItem()) Then
                    '*** Is text (not table)

                    Dim textEventArgs As New TextEventArgs
                    textEventArgs.Position = New Point(e.X, e.Y)
                    textEventArgs.Selection = Me.Selection()

                    RaiseEvent TextRightClicked(Me, textEventArgs)

                Else
                    '*** is table (maybe)

                    Dim tableEventArgs As New TableEventArgs
                    tableEventArgs.Position = New Point(e.X, e.Y)
                    tableEventArgs.Table = Me.Tables.GetItem()

                    RaiseEvent TableRightClicked(Me, tableEventArgs)

                End If

            End If

        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnImageRightClicked(ByVal e As TXTextControl.ImageEventArgs)
        ' The base handler runs first, then ImageRightClicked is raised with the clicked image and
        ' the mouse position in screen coordinates. There is no Try here, so a handler's exception
        ' propagates.
        MyBase.OnImageRightClicked(e)

        Dim eventArgs As New ImageEventArgs
        eventArgs.Position = New Point(MousePosition.X, MousePosition.Y)
        eventArgs.Image = e.Image

        RaiseEvent ImageRightClicked(Me, eventArgs)
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnImageDoubleClicked(ByVal e As TXTextControl.ImageEventArgs)
        ' Double-clicking an image opens the image attributes dialog through FormatImage.
        MyBase.OnImageDoubleClicked(e)
        Try
            Me.FormatImage()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnTextFrameRightClicked(ByVal e As TXTextControl.TextFrameEventArgs)
        ' Same pattern as images: the base handler first, then TextFrameRightClicked with the
        ' frame and screen coordinates.
        MyBase.OnTextFrameRightClicked(e)

        Dim eventArgs As New TextFrameEventArgs
        eventArgs.Position = New Point(MousePosition.X, MousePosition.Y)
        eventArgs.TextFrame = e.TextFrame

        RaiseEvent TextFrameRightClicked(Me, eventArgs)
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Sub OnTextFrameDoubleClicked(ByVal e As TXTextControl.TextFrameEventArgs)
        ' Double-clicking a text frame opens the frame attributes dialog through FormatTextFrame.
        MyBase.OnTextFrameDoubleClicked(e)
        Try
            Me.FormatTextFrame()
        Catch ex As Exception
            RaiseEvent ErrorOccurred(Me, ex)
        End Try
    End Sub


    '---------------------------------------------------------------------------
    Protected Overrides Sub OnInputPositionChanged(ByVal e As System.EventArgs)
        ' Each input position change raises UpdateEditMenu, so state tied to the position, such as
        ' the table properties, can be read again.
        MyBase.OnInputPositionChanged(e)
        RaiseEvent UpdateEditMenu(Me)
    End Sub

    '---------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            '*******************************************************************
            Case Keys.Control Or Keys.U
                '*** if double underline, switch to regular underline
                Select Case Me.Selection.Underline
                    Case FontUnderlineStyle.DoubleUnderlined
                        Me.Selection.Underline = FontUnderlineStyle.UnderlinedWords
                    Case Else
                        Me.Selection.Underline = FontUnderlineStyle.DoubleUnderlined
                End Select
                Return True

                '*******************************************************************
            Case Keys.Control Or Keys.I
                Me.Selection.Italic = Not Me.Selection.Italic
                Return True

                '*******************************************************************
            Case Keys.Control Or Keys.B
                Me.Selection.Bold = Not Me.Selection.Bold
                Return True

                '*******************************************************************
            Case Keys.Control Or Keys.P
                Me.PrintDocument(False)
                Return True

                '*******************************************************************
            Case Keys.Shift Or Keys.Tab
                If Me.Selection.ListFormat.Type <> ListType.None Then
                    Me.DecreaseListIndent()
                    Return True
                Else
                    ' Outside a list, Shift+Tab goes to the base handling, which also receives the
                    ' Shift+Tab that pAddTableRowFromTab queues.
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If

                '*******************************************************************
            Case Keys.Tab
                If Me.Selection.ListFormat.Type <> ListType.None Then
                    Me.IncreaseListIndent()
                    Return True
                Else
                    ' Outside a list, Tab adds a row only in a table's last cell. Otherwise False
                    ' is returned and the key continues through normal processing.
                    Return Me.pAddTableRowFromTab
                End If

                '*******************************************************************
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
                '*******************************************************************
        End Select
    End Function

#End Region

#Region " Win32 Specific "

    '---------------------------------------------------------------------------
    ' Declare Functions
    Private Declare Function WindowFromPoint Lib "user32" (ByVal x As Int32, ByVal y As Int32) As IntPtr

    '   Windows Coding Structures
    Private Structure RECT
        Public Left As Int32
        Public Top As Int32
        Public Right As Int32
        Public Bottom As Int32
    End Structure

    Private Declare Function GetWindowRect Lib "user32" (ByVal hWnd As IntPtr, _
        ByRef lpRect As RECT) As Int32

    ''' <summary>
    ''' Copies the class name of window hWnd into the builder, at most nMaxCount characters
    ''' including the terminator. IsHeaderFooterActive pairs it with WindowFromPoint, declared above
    ''' with the cursor's x and y as separate integers.
    ''' </summary>
    Private Declare Function GetClassName Lib "user32" (ByVal hWnd As IntPtr, _
        ByVal lpClassName As System.Text.StringBuilder, _
        ByVal nMaxCount As Int32) As Int32

#End Region

End Class
