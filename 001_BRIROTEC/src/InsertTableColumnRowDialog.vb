' Modal form that asks how many table rows or columns to insert and whether they go before or
' after the current position. Callers use the ShowDialog overload, which sets row or column
' wording first, then read Value and InsertLocation once the form closes.
Option Explicit On 
Option Strict On

Imports System.ComponentModel

Imports TXTextControl

Friend Class InsertTableColumnRowDialog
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

    Public ReadOnly Property Value() As Integer
        Get
            ' CType from Decimal to Integer rounds to the nearest whole number, with halves going
            ' to the even one, so 2.5 yields 2 and 3.5 yields 4.
            Return CType(Me.uxValue.Value, Integer)
        End Get
    End Property

    Public ReadOnly Property InsertLocation() As TableAddPosition
        Get
            If (Me.uxBefore.Checked) Then
                Return TableAddPosition.Before
            ElseIf (Me.uxAfter.Checked) Then
                Return TableAddPosition.After
            End If
        End Get
    End Property

#End Region

#Region " Overloaded Methods "

    Public Overloads Function ShowDialog( _
        ByVal owner As IWin32Window, _
        ByVal insertRows As Boolean) As DialogResult

        ' The caption and label are rewritten on every call, so one instance can be shown for rows
        ' and later for columns.
        If (insertRows) Then
            Me.Text = "Insert Rows"
            Me.uxLabel1.Text = "Rows:"
        Else
            Me.Text = "Insert Columns"
            Me.uxLabel1.Text = "Columns:"
        End If
        Return MyBase.ShowDialog(owner)
    End Function

#End Region

End Class ' InsertTableColumnRowDialog
