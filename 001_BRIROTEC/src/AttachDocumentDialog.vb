' A dialog for choosing a database and a project. The constructor binds the database combo box to
' the Databases table of ucDatabaseDataset, fills it, selects the current backend path and locks
' it. A change in the selected database reloads the ProjectList table for that path. Callers read
' or set ProjectID and DatabasePath, and the accept button is enabled only while the project value
' is nonzero.
Option Explicit On 

Imports System.ComponentModel
Imports System.Text

Friend Class AttachDocumentDialog

#Region " Construction "

    Public Sub New()

        MyBase.New()

        InitializeComponent()

        pInitialize()

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

    End Sub

#End Region

#Region " Procedures "
    ''' <summary>
    ''' The binding is set before the merge so that the merged rows appear in the combo box; the
    ''' user can't switch database here.
    ''' </summary>
    Private Sub pInitialize()
        uxTIDatabase.DataSource = Me.ucDatabaseDataset
        uxTIDatabase.DataMember = "Databases"
        ucDatabaseDataset.Merge(Database.GetDatabaseList)
        System.Windows.Forms.Application.DoEvents()
        uxTIDatabase.SelectedValue = Database.BackendPath
        uxTIDatabase.Enabled = False
    End Sub

    Private Sub pHandleError(ByVal ex As Exception)

        Dim s As New StringBuilder

        ' The message and stack trace go on separate lines of one box.
        s.Append("Error: " + ex.Message + Environment.NewLine)

        s.Append("Stack: " + ex.StackTrace)

        MessageBox.Show(s.ToString(), _
                               "Program Error", _
                               MessageBoxButtons.OK, _
                               MessageBoxIcon.Error, _
                               MessageBoxDefaultButton.Button1)


        Application.DoEvents()

    End Sub
    Private Sub pUpdateProjectList()
        Try
            ' Clearing first stops projects of the previous database from staying beside the new
            ' ones; with no selection the list stays empty.
            ucDatabaseDataset.ProjectList.Clear()
            If Not IsNothing(uxTIDatabase.SelectedValue) Then
                ucDatabaseDataset.Merge(Database.GetProjectList(CStr(uxTIDatabase.SelectedValue)))
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A project value of 0 means no project.
    ''' </summary>
    Public Property ProjectID() As Integer
        Get
            Return CInt(uxTIProject.Value)
        End Get
        Set(ByVal Value As Integer)
            uxTIProject.Value = Value
        End Set
    End Property
    Public Property DatabasePath() As String
        Get
            Return CStr(uxTIDatabase.SelectedValue)
        End Get
        Set(ByVal Value As String)
            uxTIDatabase.SelectedValue = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Errors are shown in a message box, not raised.
    ''' </summary>
    Private Sub Database_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxTIDatabase.SelectedIndexChanged
        Try
            pUpdateProjectList()
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub uxTIProject_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxTIProject.ValueChanged
        uxAcceptButton.Enabled = (uxTIProject.Value <> 0)
    End Sub
End Class
