' Edits one database field definition (key, caption, category and SQL statement) in a modal dialog
' that the caller opens through the ShowDialog overload, which first stores the database path and
' IDs used when testing. The accept button is enabled only when the key, category, caption and SQL
' are non-empty and the current SQL has run successfully since its last edit. Any edit to the
' watched controls clears the tested flag, so a changed statement must be tested again. Setting
' the category decides editability: only "Custom Fields" unlocks the key, SQL, parameter
' insertion, testing and deletion.
Imports System.Data.OleDb
Imports System.Text

Friend Class DatabaseFieldDialog
    Inherits System.Windows.Forms.Form

    Private _DatabasePath As String
    Private _ProjectSystemID As Integer
    Private _ContactID As Integer
    Private _InvoiceID As Integer

    ''' <summary>
    ''' Set to True only by a successful test run and cleared by every edit to the key, caption,
    ''' category or SQL, so acceptance always reflects the statement as currently typed.
    ''' </summary>
    Private _IsTested As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because it fills controls that must already exist.
        pInitialize()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub pInitialize()
        ' Retrieve the list of parameters.
        Me.ucDatabaseDataset.Merge(Database.GetDatabaseParameterList)
        ' Set the first parameter to be selected in the datacombo.
        Me.uxParameter.Value = _
            Me.ucDatabaseDataset.DatabaseParameters.Rows(0).Item("ParameterKey")
    End Sub

    Private Sub pTestSQLStatement()
        Dim conDatabase As OleDbConnection
        Dim cmdSelect As OleDbDataAdapter
        Dim datResults As New DataSet
        Dim strSQLStatement As String

        Try
            ' Build SQL Statement
            strSQLStatement = Me.SQLStatement
            Database.ReplaceParameters(strSQLStatement, _
                _ProjectSystemID, _InvoiceID)
            Console.WriteLine(strSQLStatement)

            ' Connect the Database OleDbConnection object to the path 
            conDatabase = New OleDbConnection(Database.ConnectionString(_DatabasePath))

            ' Open the Database Connection.
            conDatabase.Open()

            ' Execute SQL Statement
            cmdSelect = New OleDbDataAdapter(strSQLStatement, conDatabase)

            ' Fill Test Results.
            cmdSelect.Fill(datResults)
            ' Only the first result table is shown, and the grid rebuilds its columns for whatever
            ' shape the statement returned.
            Me.uxResults.DataSource = datResults.Tables(0)
            Me.uxResults.RetrieveStructure()

            ' Flag that the form has been validated.
            _IsTested = True
            ' Re-evaluates the accept button now that the flag is True; binding results does not
            ' raise the edit events, so the flag is not reset here.
            pValidateForm()

            MessageBox.Show("SQL Statement succesfully executed.", _
                "SQL Statement Test Succeeded.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' On any failure the tested flag is left unchanged and the accept button is not
            ' re-evaluated.
            MessageBox.Show(ex.Message, _
                "SQL Statement Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Close the Database Connection.
            If Not conDatabase Is Nothing AndAlso conDatabase.State <> ConnectionState.Closed Then
                conDatabase.Close()
                conDatabase.Dispose()
            End If
            If Not cmdSelect Is Nothing Then cmdSelect.Dispose()
        End Try

    End Sub

    Private Sub pValidateForm()
        ' Starts from the tested flag and lets each empty value veto it; key, caption and SQL are
        ' trimmed, so a key of "   " counts as empty, while the category is compared untrimmed.
        Dim blnValid As Boolean = _IsTested
        If Me.FieldKey.Length = 0 Then blnValid = False
        If Me.FieldCategory.Length = 0 Then blnValid = False
        If Me.FieldCaption.Length = 0 Then blnValid = False
        If Me.SQLStatement.Length = 0 Then blnValid = False
        Me.uxAcceptButton.Enabled = blnValid
    End Sub

#Region " Methods "

    Public Property FieldKey() As String
        ' <summary>
        ' This property identifies the Field Key
        ' <\summary>
        ' <remarks></remarks>
        Get
            Return Me.uxFieldKey.Text.Trim()
        End Get
        Set(ByVal Value As String)
            Me.uxFieldKey.Text = Value
        End Set
    End Property

    Public Property FieldCaption() As String
        ' <summary>
        ' This property identifies the Field Caption
        ' <\summary>
        ' <remarks></remarks>
        Get
            Return Me.uxCaption.Text.Trim()
        End Get
        Set(ByVal Value As String)
            Me.uxCaption.Text = Value
        End Set
    End Property

    Public Property FieldCategory() As String
        ' <summary>
        ' This property identifies the Field Category
        ' <\summary>
        ' <remarks></remarks>
        Get
            Return Me.uxCategory.Text
        End Get
        Set(ByVal value As String)
            Me.uxCategory.Text = value
            ' The match is exact and case-sensitive: "Custom Fields" makes the key, SQL and
            ' parameter picker editable and enables insert, test and delete, while "custom fields"
            ' or any other category locks them all.
            Me.uxFieldKey.ReadOnly = (Not value.Equals("Custom Fields"))
            ' The category is read-only whatever value is assigned.
            Me.uxCategory.ReadOnly = True
            Me.uxSQLStatement.ReadOnly = (Not value.Equals("Custom Fields"))
            Me.uxParameter.ReadOnly = (Not value.Equals("Custom Fields"))
            Me.uxInsertParameter.Enabled = value.Equals("Custom Fields")
            Me.uxTestSQL.Enabled = value.Equals("Custom Fields")
            Me.uxDelete.Enabled = value.Equals("Custom Fields")
        End Set
    End Property

    Public Property SQLStatement() As String
        ' <summary>
        ' This property identifies the SQL Statement
        ' <\summary>
        ' <remarks></remarks>
        Get
            Return Me.uxSQLStatement.Text.Trim()
        End Get
        Set(ByVal Value As String)
            Me.uxSQLStatement.Text = Value
        End Set
    End Property

    Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window, _
                                         ByVal databasePath As String, _
                                         ByVal projectSystemID As Integer, _
                                         ByVal contactID As Integer, _
                                         ByVal invoiceID As Integer) As DialogResult
        ' Stored before the modal call because the test button reads them while the dialog is
        ' open.
        _DatabasePath = databasePath
        _ProjectSystemID = projectSystemID
        _ContactID = contactID
        _InvoiceID = invoiceID
        Return MyBase.ShowDialog(owner)
    End Function

#End Region

#Region " Test SQL Statement "

    Private Sub uxTestSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxTestSQL.Click
        Call pTestSQLStatement()
    End Sub

#End Region

#Region " Insert Parameter "

    Private Sub uxInsertParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxInsertParameter.Click
        ' Replaces the current selection in the SQL box, or inserts at the caret when nothing is
        ' selected, with the chosen parameter key; focus returns so typing can continue there.
        Me.uxSQLStatement.SelectedText = CStr(Me.uxParameter.Value)
        Me.uxSQLStatement.Focus()
    End Sub

#End Region

#Region " Validation "

    ''' <summary>
    ''' One handler for all four controls, so any change invalidates an earlier successful test
    ''' before validation runs.
    ''' </summary>
    Private Sub Validate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxFieldKey.TextChanged, uxCaption.TextChanged, uxCategory.SelectedValueChanged, uxSQLStatement.TextChanged
        _IsTested = False
        Call pValidateForm()
    End Sub

#End Region

#Region " Delete Field "

    Private Sub uxDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxDelete.Click
        Dim strMessage As New StringBuilder
        strMessage.Append("Are you sure you want to delete this field?")
        strMessage.Append(Environment.NewLine)
        strMessage.Append("WARNING: Deleting a field in use by templates may cause undesired effects.")
        If MessageBox.Show(strMessage.ToString, "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' Setting DialogResult closes the modal dialog and returns No to the caller; answering
            ' No at the prompt leaves the dialog open unchanged.
            Me.DialogResult = DialogResult.No
        End If
    End Sub

#End Region

End Class
