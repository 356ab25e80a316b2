''' <summary>
''' Dialog that reports a chosen table size: Rows and Columns read the uxRows and uxColumns controls
''' each time they are called, so callers get the current settings.
''' </summary>
Friend Class InsertTableDialog

#Region "Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' pInitialize runs after InitializeComponent, so any setup added there can already use the
        ' form's controls.
        pInitialize()

    End Sub

#End Region

#Region " Form Event Handlers "
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

#End Region

#Region " Private Methods "
    'Provide additional initialization as needed in here.
    Private Sub pInitialize()

    End Sub
#End Region

#Region " Public Properties "
    Public ReadOnly Property Columns() As Integer
        Get
            ' CInt converts the control's Value to an Integer when the property is read.
            Return CInt(uxColumns.Value)
        End Get
    End Property
    Public ReadOnly Property Rows() As Integer
        Get
            Return CInt(uxRows.Value)
        End Get
    End Property
#End Region

End Class
