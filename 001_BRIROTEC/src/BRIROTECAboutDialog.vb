Option Explicit On
Option Strict On

''' <summary>
''' The OK button is both accept and cancel button, so Enter and Esc each close the box.
''' </summary>
Friend Class BRIROTECAboutDialog
	Inherits System.Windows.Forms.Form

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

		' Replaces the designer text "Version:" with the running product version.
		Me.uxVersion.Text = "Version: " + Application.ProductVersion

	End Sub


End Class
