Public Class DBUpdatesDialog

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Works with the item Value code, such as "350", not the displayed "3.50".
    ''' </summary>
    Public Property Version() As String
        Get
            Return cmbVersion.SelectedValue.ToString()
        End Get
        Set(ByVal Value As String)
            cmbVersion.SelectedValue = Value
        End Set
    End Property


End Class
