' Shows a dialog for picking a document template by category and source database. The constructor
' fills a category tree and a database list held in a shared dataset, then selects the default
' backend database. Changing the category or the database reloads that dataset's TemplateList for
' the chosen pair. Choosing a grid row enables the accept button, and TemplateFile then turns that
' row into a file path next to the selected database.
Imports BRIROTEC.DataFunctions

Friend Class OpenTemplateDialog

    '------------------------------------------------------------------------------------------------------
    ' Public Methods
    '------------------------------------------------------------------------------------------------------
#Region " Constructors "

    ''' <summary>
    ''' Designer setup must run before pInitialize, because pInitialize uses the tree, combo and
    ''' dataset that InitializeComponent creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        pInitialize()

    End Sub

#End Region 'Constructors

#Region " Form "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

#End Region 'Form

    '------------------------------------------------------------------------------------------------------
    ' Private Methods
    '------------------------------------------------------------------------------------------------------
#Region " Initialize "

    ''' <summary>
    ''' Each category's image index matches its position, and pUpdateList uses that same number as
    ''' the template type code.
    ''' </summary>
    Private Sub pInitialize()

        uxTemplateTypes.Nodes.Add(New TreeNode("Contracts", 0, 0))
        uxTemplateTypes.Nodes.Add(New TreeNode("Envelopes", 1, 1))
        uxTemplateTypes.Nodes.Add(New TreeNode("Faxes", 2, 2))
        uxTemplateTypes.Nodes.Add(New TreeNode("Correspondence", 3, 3))
        uxTemplateTypes.Nodes.Add(New TreeNode("Invoices", 4, 4))
        uxTemplateTypes.Nodes.Add(New TreeNode("Other", 5, 5))

        uxTemplateTypes.SelectedNode = uxTemplateTypes.Nodes(0)

        ' The combo is bound before the merge, so it lists the Databases rows as soon as Merge
        ' adds them to the dataset.
        uxTIDatabase.DataSource = ucDatabaseDataset
        uxTIDatabase.DataMember = "Databases"

        ucDatabaseDataset.Merge(Database.GetDatabaseList)

        ' Processes pending window messages before the backend path is assigned as the selected
        ' value.
        Application.DoEvents()

        ' set to BackendPath
        uxTIDatabase.SelectedValue = Database.BackendPath

        ' disable since always open from Default
        uxTIDatabase.Enabled = False

    End Sub

#End Region 'Initialize

    ''' <summary>
    ''' Maps the selected category text to its type code, for example "Faxes" gives "2" and then
    ''' CInt gives 2. It then reloads the templates for the selected database. With no selected
    ''' node, or no selected database, the current list is left unchanged.
    ''' </summary>
    Private Sub pUpdateList()

        Try

            Dim TemplateType As String

            If Not IsNothing(uxTemplateTypes.SelectedNode) Then
                Select Case uxTemplateTypes.SelectedNode.Text
                    Case "Contracts"
                        TemplateType = "0"
                    Case "Envelopes"
                        TemplateType = "1"
                    Case "Faxes"
                        TemplateType = "2"
                    Case "Correspondence"
                        TemplateType = "3"
                    Case "Invoices"
                        TemplateType = "4"
                    Case "Other"
                        TemplateType = "5"
                End Select

                If (uxTIDatabase.SelectedIndex <> -1) Then
                    ' Clearing first keeps rows from the previous category or database out, since
                    ' Merge only adds or updates rows.
                    ucDatabaseDataset.TemplateList.Clear()
                    ucDatabaseDataset.Merge(Database.GetTemplateList(uxTIDatabase.SelectedValue, CInt(TemplateType)))
                End If

            End If

        Catch ex As Exception
            Throw

        End Try

    End Sub

    '------------------------------------------------------------------------------------------------------
    ' Public Functions
    '------------------------------------------------------------------------------------------------------
#Region " Properties "

    ''' <summary>
    ''' Returns an empty string when the grid has no current row. Otherwise it joins the selected
    ''' database's folder, a fixed templates subfolder and the row's Filename; for a database at
    ''' C:\Data\x.mdb it returns C:\Data\&lt;subfolder&gt;\&lt;Filename&gt;.
    ''' </summary>
    Public ReadOnly Property TemplateFile() As String
        Get

            If Not IsNothing(uxTemplates.GetValue(0)) Then
                Dim strPath As String = System.IO.Path.GetDirectoryName(uxTIDatabase.SelectedValue)
                Return System.IO.Path.Combine(strPath, "MidaRix Support\Templates\" & uxTemplates.GetValue("Filename"))
            Else
                Return String.Empty
            End If


        End Get
    End Property

#End Region 'Properties

    '------------------------------------------------------------------------------------------------------
    ' Private Events
    '------------------------------------------------------------------------------------------------------
#Region " Controls:TemplateList  "

    Private Sub uxTemplateTypes_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles uxTemplateTypes.AfterSelect

        Try
            pUpdateList()

        Catch ex As Exception
            Throw

        End Try

    End Sub

#End Region 'Controls:TemplateList

#Region " Controls:Database "

    ''' <summary>
    ''' A new database resets the category to the first node, and the explicit call then reloads the
    ''' templates for that database.
    ''' </summary>
    Private Sub Database_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIDatabase.SelectedIndexChanged

        Try
            uxTemplateTypes.SelectedNode = uxTemplateTypes.Nodes(0)
            pUpdateList()

        Catch ex As Exception
            Throw

        End Try

    End Sub

#End Region 'Controls:Database

#Region " Controls:Templates "

    ''' <summary>
    ''' A Nothing in column 0 means no row is current, so accept is disabled; TemplateFile can only
    ''' be read after accept while a row exists.
    ''' </summary>
    Private Sub uxTemplates_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTemplates.SelectionChanged

        If IsNothing(uxTemplates.GetValue(0)) Then


            uxTemplates.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfo) = "No Template Selected"
            uxAcceptButton.Enabled = False

        Else

            uxTemplates.BuiltInTexts(Janus.Windows.GridEX.GridEXBuiltInText.GroupByBoxInfo) = "Selected: " + uxTemplates.GetValue(0).ToString
            uxAcceptButton.Enabled = True

        End If


    End Sub

#End Region 'Controls:Tempaltes


End Class
