''' <summary>
''' Dialog that edits the single registration row of the backend database named by the two strings
''' passed to the constructor. The constructor stores those names and loads the row, filling any
''' null column from the controls' current values before showing the row in the controls. Every edit
''' of the four fields re-runs validation, which enables OK only when all fields are filled, seats
''' are positive and the typed key equals the key generated from company, owner and seats. OK
''' refetches the row, writes the trimmed values back and, on success, sets DialogResult.OK.
''' </summary>
Public Class RegisterDatabaseDialog

    Private _SystemDB As String
    Private _BackendDB As String

    Public Sub New(ByVal SystemDB As String, ByVal BackendDB As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _SystemDB = SystemDB
        _BackendDB = BackendDB

        ' Must run after both names are stored, because loading builds the connection string from
        ' them.
        _Initialize()
    End Sub

    Private Sub _Initialize()
        Call pLoadData()
    End Sub

    Private Sub _Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub _Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub pLoadData()
        Dim dsRegistration As New BackendDataset

        cmdSELECT_Registration.Connection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
        daRegistration.Fill(dsRegistration)
        ' Only the first Registration row is used; if the table has no rows, indexing it throws.
        With dsRegistration.Registration(0)
            ' Null columns take the controls' current values, so for those columns the assignments
            ' below leave the controls unchanged.
            If .IsCompanyNull Then .Company = txtCompany.Text
            If .IsOwnerNull Then .Owner = txtOwner.Text
            If .IsSeatsNull Then .Seats = CInt(ntxtSeats.Value)
            If .IsLicenseKeyNull Then .LicenseKey = txtLicenseKey.Text
            txtCompany.Text = .Company
            txtOwner.Text = .Owner
            ntxtSeats.Value = .Seats
            txtLicenseKey.Text = .LicenseKey
        End With

        ' Sets the initial enabled state of OK from the loaded values.
        Call pValidate(Nothing, Nothing)
    End Sub

    Private Sub pSaveData()
        Dim dsRegistration As New BackendDataset
        Try
            cmdSELECT_Registration.Connection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            cmdUPDATE_Registration.Connection = New OleDb.OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            ' The row is fetched again rather than reused from loading, and Update then writes the
            ' edited row back through the adapter.
            daRegistration.Fill(dsRegistration)
            With dsRegistration.Registration(0)
                .Company = txtCompany.Text.Trim
                .Owner = txtOwner.Text.Trim
                .Seats = CInt(ntxtSeats.Value)
                .LicenseKey = txtLicenseKey.Text.Trim
            End With
            daRegistration.Update(dsRegistration)
            MessageBox.Show("Database successfully registered.")
            Application.DoEvents()
            DialogResult = Windows.Forms.DialogResult.OK
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub

    Private Sub pValidate(ByVal sender As Object, ByVal e As EventArgs) Handles ntxtSeats.TextChanged, txtLicenseKey.TextChanged, txtCompany.TextChanged, txtOwner.TextChanged
        Dim bOK As Boolean = True
        bOK = bOK And txtCompany.TextLength > 0
        bOK = bOK And txtOwner.TextLength > 0
        bOK = bOK And CInt(ntxtSeats.Value) > 0
        bOK = bOK And txtLicenseKey.TextLength > 0
        If bOK Then
            ' The key comparison runs only when every basic check passes; for example, seats of 0
            ' disables OK without calling GetLicenseKey.
            bOK = bOK And BRIROTECRegistration.GetLicenseKey(txtCompany.Text.Trim, txtOwner.Text.Trim, CInt(ntxtSeats.Value)).Equals(txtLicenseKey.Text.Trim)
        End If

        btnOk.Enabled = bOK
    End Sub

    Private Sub pSelectAll(ByVal sender As Object, ByVal e As EventArgs) Handles txtCompany.Enter, txtOwner.Enter, ntxtSeats.Enter, txtLicenseKey.Enter
        ' Every handled control is cast to EditBase, so the cast throws for any control that does
        ' not derive from it.
        DirectCast(sender, Janus.Windows.GridEX.EditControls.EditBase).SelectAll()
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Call pSaveData()
    End Sub

End Class
