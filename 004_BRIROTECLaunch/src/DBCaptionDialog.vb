''' <summary>
''' Asks for the caption a database shows in the launcher's list.
''' </summary>
Public Class DBCaptionDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property DBListItemCaption() As String
        Get
            Return txtCaption.Text.Trim
        End Get
        Set(ByVal Value As String)
            txtCaption.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty caption would leave an invisible row in the list, so Ok needs some text.
    ''' </summary>
    Private Sub txtCaption_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaption.TextChanged
        btnOk.Enabled = txtCaption.Text.Trim.Length > 0
    End Sub

End Class
