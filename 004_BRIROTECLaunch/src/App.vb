' Starts the main form only when CurrentVersion exactly matches LibraryVersion, otherwise shows an
' error and returns, ending the program. It also builds Jet OLE DB connection strings for a
' backend file, using a workgroup file taken from the frontend path.
Imports Database
Imports System.IO

Module App
	Friend Const CurrentVersion As String = "3.50"

	Public ReadOnly Property Path() As String
		Get
			Return AppDomain.CurrentDomain.BaseDirectory
		End Get
	End Property

	Function ConnectionString(ByVal BackendFile As String) As String
		Return "Provider=Microsoft.Jet.OLEDB.4.0;" & _
			"Data Source=" & BackendFile & ";" & _
			"Mode=ReadWrite|Share Deny None;Persist Security Info=False;" & _
			"Jet OLEDB:Database Password=;" & _
			"Jet OLEDB:System database=" & IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw") & ";" & _
			"User ID=SysAdmin;Password=<password>;"
	End Function

	<STAThread()> _
	Sub Main()

		' String.Equals is ordinal, so "3.5" would not match "3.50".
		If CurrentVersion.Equals(LibraryVersion) Then
			Application.Run(New MainForm)
		Else
			MessageBox.Show("The program file versions do not match." & vbNewLine & _
							"Please re-install the application.", _
							"Invalid Versions", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Application.DoEvents()
		End If

	End Sub

End Module
