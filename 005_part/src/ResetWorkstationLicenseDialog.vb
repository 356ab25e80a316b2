' Guards the clearing of all registered workstations behind a license check. On construction the
' form reads the stored registration code from the company information table. Each edit of the key
' box compares the typed text with that code and enables OK only on an exact match. Clicking OK
' deletes every row of the workstations table, reports the outcome and, on success, sets the
' dialog result to OK. Both database calls open their own connection from the same system and
' backend paths and close it in a Finally block.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

Public Class ResetWorkstationLicenseDialog

    Public Sub New(ByVal SystemDB As String, ByVal BackendDB As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _SystemDB = SystemDB
        _BackendDB = BackendDB
        ' Runs only after both paths are stored, because pLoadData builds its connection string
        ' from them.
        Me._Initialize()
    End Sub

#Region " Private Enumerations "

    ' Private Enumerations

#End Region

#Region " Private Constants "

    ' Private Constants

#End Region

#Region " Private Structures "

    ' Private Structures

#End Region

#Region " Private Member Variables "

    Private _SystemDB As String
    Private _BackendDB As String
    ''' <summary>
    ''' Key the typed text must match; it keeps this initial value whenever the load query returns
    ''' no row or throws.
    ''' </summary>
    Private _LicenseKey As String = "BUGGER"

#End Region

#Region " Public Events "

#End Region

#Region " Public Event Handlers "

#End Region

#Region " Public Constructors "

    ' Public Constructors

#End Region

#Region " Public Destructors "

    ' Public Destructors

#End Region

#Region " Public Methods "

    ' Public Methods

#End Region

#Region " Public Operators "

    ' Public Operators

#End Region

#Region " Public Properties "

    ' Public Properties

#End Region

#Region " Protected Methods "

    ' Protected Methods

#End Region

#Region " Friend Methods "

    ' Friend Methods 

#End Region

#Region " Private Methods "

    ' Private Methods

#End Region

#Region " Private Event Handlers "

    Private Sub _Initialize()
        Me.pLoadData()
    End Sub

    Private Sub _Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub _Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub pLoadData()
        Dim oConnection As OleDbConnection
        Dim oCommand As OleDbCommand
        Dim oResult As Object

        oConnection = New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
        oCommand = New OleDbCommand("SELECT [Registration Code] AS LicenseKey FROM tblMyCompanyInformation", oConnection)

        Try
            oConnection.Open()

            ' ExecuteScalar yields the first column of the first row, or Nothing when the table is
            ' empty; a NULL code becomes an empty string, which pValidate can never match because
            ' it requires non-empty input.
            oResult = oCommand.ExecuteScalar()
            If Not oResult Is Nothing Then
                _LicenseKey = oResult.ToString
            End If

        Catch excError As Exception

        Finally
            If oConnection.State <> ConnectionState.Closed Then
                oConnection.Close()
            End If
        End Try
    End Sub

    Private Sub pSaveData()
        Dim oCommand As OleDbCommand

        ' No WHERE clause, so every workstation row is removed.
        oCommand = New OleDbCommand("DELETE FROM tblWorkstations")

        Try
            oCommand.Connection = New OleDbConnection(App.ConnectionString(Me._SystemDB, Me._BackendDB))
            oCommand.Connection.Open()
            oCommand.ExecuteNonQuery()
            MessageBox.Show("Workstations have been reset.")
            Application.DoEvents()
            ' Setting DialogResult closes the dialog when it is shown modally; on failure the
            ' dialog stays open after the error message.
            DialogResult = Windows.Forms.DialogResult.OK

        Catch excError As Exception
            MessageBox.Show(excError.Message)

        Finally
            ' Connection is still Nothing if building the connection string threw, hence the null
            ' check.
            If Not oCommand.Connection Is Nothing AndAlso oCommand.Connection.State <> ConnectionState.Closed Then
                oCommand.Connection.Close()
            End If
        End Try
    End Sub

    Private Sub pValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicenseKey.TextChanged
        Dim bEnabled As Boolean = True

        'All Entries Required
        bEnabled = (bEnabled And (txtLicenseKey.TextLength > 0))

        If bEnabled Then
            ' String.Equals is case-sensitive and only the typed text is trimmed: with a stored
            ' key ABC, " ABC " enables OK but "abc" does not.
            bEnabled = (bEnabled And (_LicenseKey.Equals(txtLicenseKey.Text.Trim)))
        End If

        btnOk.Enabled = bEnabled
    End Sub

    Private Sub pSelectAll(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLicenseKey.Enter
        ' Selecting the whole entry on focus lets a retyped key replace the old one.
        CType(sender, EditBox).SelectAll()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.pSaveData()
    End Sub

#End Region

#Region " Private Event Handlers For Hooked Control Events "

    ' Private Event Handlers For Hooked Control Events

#End Region

#Region " Formatting Methods "

    ' Formatting Methods

#End Region

#Region " Accessor Methods "

    ' Accessor Methods

#End Region

End Class
