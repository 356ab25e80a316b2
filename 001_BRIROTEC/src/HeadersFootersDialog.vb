' Modal settings form for reading and writing the header and footer distances and whether the
' first page gets its own header and footer. The constructor builds the controls before
' pInitialize runs, so the properties can be set before the form is shown and read back after it
' closes. Both distance properties keep their values in the same 0.25 to 2.0 range through their
' setters.
Option Explicit On 
Option Strict On

Imports System.ComponentModel

Imports TXTextControl

Friend Class HeadersFootersDialog
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' Init fields
        pInitialize()

    End Sub

#End Region

#Region " Form Event Handlers "

    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) _
        Handles MyBase.Load

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) _
        Handles MyBase.Closing

    End Sub

#End Region

#Region " Private Methods (non-GUI) "

    Private Sub pInitialize()
    End Sub

#End Region

#Region " Public Methods (non-GUI) "

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' The getter converts the control's Decimal value to Single. The setter clamps before
    ''' assigning, so 3.0 is stored as 2.0 and 0.1 as 0.25.
    ''' </summary>
    Public Property Header() As Single
        Get
            Return CType(Me.uxHeader.Value, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0.25 Then
                value = 0.25F
            ElseIf value > 2.0F Then
                value = 2.0F
            End If
            Me.uxHeader.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Works like Header, with the same 0.25 to 2.0 clamping, but on the footer control.
    ''' </summary>
    Public Property Footer() As Single
        Get
            Return CType(Me.uxFooter.Value, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0.25 Then
                value = 0.25F
            ElseIf value > 2.0F Then
                value = 2.0F
            End If
            Me.uxFooter.Value = CDec(value)
        End Set
    End Property

    Public Property IsFirstPageDifferent() As Boolean
        Get
            Return Me.uxFirstPageDifferent.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.uxFirstPageDifferent.Checked = value
        End Set
    End Property
#End Region

End Class ' HeadersFootersDialog
