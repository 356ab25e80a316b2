' Collects a template's name, description, type and target database, and exposes them through
' properties. On construction the database list is loaded, and the backend database is preselected
' and locked. Each edit of the name, description or type re-runs pValidateForm, which keeps the
' accept button disabled until both trimmed texts are non-empty. The name's Validating handler
' separately rejects names that are not usable as a file name.
Option Explicit On
Option Strict On

Friend Class SaveTemplateDialog
    Inherits System.Windows.Forms.Form

  Private _TemplateDescription As String
  Private _TemplateName As String
  Private _TemplateType As Integer

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    pInitialize()
  End Sub

  Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

  End Sub

  Private Sub pInitialize()

    'Bind the databaseDataset to the Inserts dropdown
    With Me.uxTIDatabase
      .DataSource = Me.ucDatabaseDataset
      .DataMember = "Databases"
    End With

    Me.ucDatabaseDataset.Merge(Database.GetDatabaseList)
    Application.DoEvents()

    'Set selected database to default database
    With Me.uxTIDatabase
      ' This selection comes after the merge because SelectedValue can only match a value already
      ' present in the bound list.
      .SelectedValue = Database.BackendPath
      .Enabled = False
    End With

  End Sub

  Private Sub pValidateForm()
    Dim bEnable As Boolean = True

    ' Both checks use the trimmed property values, so whitespace-only input such as "   " counts
    ' as empty and keeps the accept button off.
    If Me.TemplateDescription.Length = 0 Then bEnable = False
    If Me.TemplateName.Length = 0 Then bEnable = False

    Me.uxAcceptButton.Enabled = bEnable

  End Sub

  Public Property TemplateDescription() As String
    Get
      Return Me.uxTemplateDescription.Text.Trim
    End Get
    Set(ByVal Value As String)
      Me.uxTemplateDescription.Text = Value
    End Set
  End Property

  Public Property TemplateName() As String
    Get
      Return Me.uxTemplateName.Text.Trim
    End Get
    Set(ByVal Value As String)
      Me.uxTemplateName.Text = Value
    End Set
  End Property

  Public Property TemplateType() As Integer
    Get
      Return CType(Me.uxTemplateType.SelectedValue, Integer)
    End Get
    Set(ByVal Value As Integer)
      Me.uxTemplateType.SelectedValue = Value
    End Set
  End Property

  Public Property DatabasePath() As String
    Get
      Return CType(Me.uxTIDatabase.SelectedValue, String)
    End Get
    Set(ByVal Value As String)
      Me.uxTIDatabase.SelectedValue = Value
    End Set
  End Property

  Private Sub InfoTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxTemplateName.TextChanged, uxTemplateDescription.TextChanged, uxTemplateType.SelectedValueChanged
    Me.pValidateForm()
  End Sub


	Private Sub uxTemplateName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uxTemplateName.Validating
		'    validate the file name using windows rules from System.IO.Path.GetInvalidPathChars. Include * and ? too
		'Invalid page filename chars are from http://msdn.microsoft.com/library/default.asp?url=/library/en-us/fileio/fs/naming_a_file.asp
		Dim regexTrue As System.Text.RegularExpressions.Regex
		Dim strInvalidChars() As String = New String(24) {}
		'Display an error message for an invalid program title
		regexTrue = New System.Text.RegularExpressions.Regex("^[^\\\./:\*\?\""<>\|]{1}[^\\/:\*\?\""<>\|]{0,254}$")

		' The pattern allows 1 to 255 characters, none of which may be \ / : * ? " < > |, and also
		' forbids a dot as the first character: "a.b" passes, ".b" fails. Setting e.Cancel keeps
		' focus on the name box until the name is corrected.
		If Not regexTrue.IsMatch(Me.TemplateName) Then 'this is invalid
			MessageBox.Show("Please speficy a valid windows file name (without the extension) for " & _
			 "your template.", "Invalid Template Name", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Application.DoEvents()
			e.Cancel = True
		End If
	End Sub
End Class
