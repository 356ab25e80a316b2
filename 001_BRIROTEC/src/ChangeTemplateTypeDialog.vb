' A dialog that exposes one integer, TemplateType, through the selected value of uxTemplateType.
Option Explicit On 

Imports System.ComponentModel

Friend Class ChangeTemplateTypeDialog

	Private _TemplateType As Integer

    Public Sub New()

        MyBase.New()

        InitializeComponent()

        pInitialize()

    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub pInitialize()

    End Sub

    ''' <summary>
    ''' The setter stores a Short through CShort, so a value outside the Short range throws an
    ''' OverflowException.
    ''' </summary>
    Public Property TemplateType() As Integer
        Get
            Return CInt(Me.uxTemplateType.SelectedValue)
        End Get
        Set(ByVal Value As Integer)
            Me.uxTemplateType.SelectedValue = CShort(Value)
        End Set
    End Property
End Class
