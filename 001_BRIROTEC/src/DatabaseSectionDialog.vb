''' <summary>
''' Lets the user edit a section's key, category, caption and data bytes, with the data held by an
''' embedded section editor control. The ShowDialog overload hands the database path and IDs to that
''' editor, then checks the fields before the form opens. When the form becomes visible, any data
''' the caller stored in SectionData is loaded into the editor. Accept copies the editor's data back
''' and closes with OK, while a confirmed delete closes with No. Accept is enabled only while the
''' key, category and caption are all non-empty.
''' </summary>
Friend Class DatabaseSectionDialog

#Region " Private Members "
    Private _DatabasePath As String
    Private _ProjectSystemID As Integer
    Private _ContactID As Integer
    Private _SectionData() As Byte
#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        pInitialize()
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub
#End Region

#Region " Private Methods "
    Private Sub pInitialize()

    End Sub

    ''' <summary>
    ''' The key and caption are trimmed by their getters but the category is not, so a key of "  "
    ''' disables Accept while a category of "  " counts as filled.
    ''' </summary>
    Private Sub pValidateForm()
        Dim bFlag As Boolean = True
        If SectionKey.Length = 0 Then bFlag = False
        If SectionCategory.Length = 0 Then bFlag = False
        If SectionCaption.Length = 0 Then bFlag = False
        uxAcceptButton.Enabled = bFlag
    End Sub
#End Region

#Region " Public Methods "
    Public Shadows Property SectionKey() As String
        Get
            Return uxSectionKey.Text.Trim
        End Get
        Set(ByVal Value As String)
            uxSectionKey.Text = Value
        End Set
    End Property
    Public Shadows Property SectionCaption() As String
        Get
            Return uxCaption.Text.Trim
        End Get
        Set(ByVal Value As String)
            uxCaption.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Editing the key and category and deleting are allowed only for the exact, case-sensitive
    ''' category "Custom Sections". The setter calls Equals on Value, so it must not be Nothing.
    ''' </summary>
    Public Shadows Property SectionCategory() As String
        Get
            Return uxCategory.Text
        End Get
        Set(ByVal Value As String)
            uxCategory.Text = Value
            uxSectionKey.Enabled = Value.Equals("Custom Sections")
            uxCategory.Enabled = Value.Equals("Custom Sections")
            uxDelete.Enabled = Value.Equals("Custom Sections")
        End Set
    End Property
    Public Property SectionData() As Byte()
        Get
            Return _SectionData
        End Get
        Set(ByVal Value As Byte())
            _SectionData = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs validation once here so the Accept button reflects any key, caption or category set
    ''' before the form is shown.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window, ByVal databasePath As String, ByVal projectSystemID As Integer, ByVal contactID As Integer, ByVal invoiceID As Integer) As System.Windows.Forms.DialogResult
        uxSectionEditor.DatabasePath = databasePath
        uxSectionEditor.ProjectSystemID = projectSystemID
        uxSectionEditor.ContactID = contactID
        uxSectionEditor.InvoiceID = invoiceID
        pValidateForm()
        Return MyBase.ShowDialog(owner)
    End Function
#End Region

    Private Sub Validate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles uxCaption.TextChanged, uxCategory.SelectedValueChanged, uxSectionKey.TextChanged
        pValidateForm()
    End Sub

    Private Sub uxAcceptButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxAcceptButton.Click
        ' Copies the editor's data into the field so the caller can read SectionData after OK.
        ' Setting DialogResult closes the modal form.
        _SectionData = uxSectionEditor.SectionData
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
        ' The form becomes visible inside MyBase.ShowDialog, after the editor has received its
        ' path and IDs. The editor keeps its current contents when no data was supplied.
        If Visible = True And IsNothing(_SectionData) = False Then
            uxSectionEditor.SectionData = _SectionData
        End If
        MyBase.OnVisibleChanged(e)
    End Sub

    Private Sub uxDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxDelete.Click
        Dim sb As New System.Text.StringBuilder
        sb.Append("Are you sure you want to delete this section?")
        sb.Append(Environment.NewLine)
        sb.Append("WARNING: Deleting a section in use by templates may cause undesired effects.")
        ' Button2 makes "No" the default answer.
        Dim dr As DialogResult = MessageBox.Show(sb.ToString, "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If dr = Windows.Forms.DialogResult.Yes Then
            ' Closing with No tells the caller to delete, as distinct from OK for accept.
            DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub
End Class
