' Lets an operator unlock password-protected custom reports in the reports table of a backend
' database. Report definitions come from an embedded XML resource that the constructor reads into
' the form's dataset. Choosing a report or typing a password reruns pValidate, which for report
' IDs 2 and 3 enables the install button only when the report is not yet installed and the
' password matches. Installing runs an UPDATE over a short-lived OleDb connection and then
' revalidates, so the button turns off once the database shows the report as installed.
Option Strict Off
Option Explicit On 

Imports System.IO
Imports System.Data.OleDb

Public Class CustomReportDialog
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal SystemDB As String, ByVal BackendDB As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The paths are stored before _Initialize because the install checks build their
        ' connection strings from them.
        _SystemDB = SystemDB
        _BackendDB = BackendDB

        'Add any initialization after the InitializeComponent() call

        _Initialize()
    End Sub

    Private _SystemDB As String, _BackendDB As String

    Private Sub _Initialize()
        Me.pLoadData()
    End Sub

    Private Sub _Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub _Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    ''' <summary>
    ''' Find searches the table's primary key for the combo's current value, and any exception is
    ''' swallowed and gives Nothing, which callers treat as no selection. The setter selects by the
    ''' row's Index column instead.
    ''' </summary>
    Private Property SelectedDBRow() As DataRow
        Get
            Dim lResult As DataRow
            Try
                lResult = dsDataset.CustomReports.Rows.Find(mcbReports.Value)
            Catch
            End Try
            Return lResult
        End Get
        Set(ByVal Value As DataRow)
            mcbReports.Value = Value("Index")
        End Set
    End Property

#Region " Custom "
    Private ReadOnly Property IsWHRInstalled() As Boolean
        Get
            Dim lResult As Boolean
            Dim cn As New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            ' Counts this report's rows whose [46] column is False, the value the install UPDATE
            ' writes. Under Option Strict Off the count converts to Boolean, so 0 gives False (not
            ' installed) and 1 or more gives True. If the query fails, the message is shown and
            ' False is returned.
            Dim cm As New OleDbCommand("SELECT Count([ID]) FROM [tblReports] WHERE (([Report Name]='frmReportWeeklyHours(Custom)') AND ([46]=False))", cn)

            Try
                cn.Open()
                lResult = cm.ExecuteScalar()
            Catch e As Exception
                MessageBox.Show(e.Message)
            Finally
                If Not (cn.State = ConnectionState.Closed) Then cn.Close()
            End Try
            Return lResult
        End Get
    End Property

    Private ReadOnly Property IsWHRPInstalled() As Boolean
        Get
            Dim lResult As Boolean
            Dim cn As New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
            ' Same check as IsWHRInstalled, for the all-projects report name.
            Dim cm As New OleDbCommand("SELECT Count([ID]) FROM [tblReports] WHERE (([Report Name]='frmReportWeeklyHoursAllProjects(Custom)') AND ([46]=False))", cn)

            Try
                cn.Open()
                lResult = cm.ExecuteScalar()
            Catch e As Exception
                MessageBox.Show(e.Message)
            Finally
                If Not (cn.State = ConnectionState.Closed) Then cn.Close()
            End Try
            Return lResult
        End Get
    End Property

    Private Sub pLoadData()
        Try
            ' A missing resource or bad XML ends up in the Catch, which shows the error and leaves
            ' whatever the dataset had loaded.
            Dim r As Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("CustomReports.xml")
            dsDataset.ReadXml(r)
            r.Close()
        Catch e As Exception
            MessageBox.Show(e.Message)
        End Try
    End Sub

    Private Sub pValidate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mcbReports.ValueChanged, txtPassword.TextChanged
        Dim lValidated As Boolean = True

        lValidated = Not (SelectedDBRow Is Nothing)

        If lValidated Then
            ' ReportID 1 keeps lValidated True with no password or database check, while any ID
            ' not listed disables install.
            Select Case SelectedDBRow("ReportID")
                Case 1
                Case 2 ' Weekly Hours Report (Password)
                    lValidated = Not IsWHRInstalled
                    txtPassword.Enabled = lValidated
                    ' Example: ReportID 2 with a count of 0 enables the password box, and the
                    ' typed text must equal the row's Password exactly, case included. With a
                    ' count of 1, both the box and the button are disabled.
                    lValidated = lValidated And SelectedDBRow("Password").ToString.Equals(txtPassword.Text)
                Case 3 ' Weekly Hours Report All Projects (Password)
                    lValidated = Not IsWHRPInstalled
                    txtPassword.Enabled = lValidated
                    lValidated = lValidated And SelectedDBRow("Password").ToString.Equals(txtPassword.Text)
                Case Else
                    lValidated = False
            End Select
        End If
        btnInstall.Enabled = lValidated
    End Sub

    Private Function pInstallWHR() As Boolean
        Dim cn As New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
        ' Sets [46] to False on every row with this name, which makes IsWHRInstalled report True.
        ' Success returns True, and a failure falls through to the default False.
        Dim cm As New OleDbCommand("UPDATE [tblReports] SET [46]=False WHERE ([Report Name]='frmReportWeeklyHours(Custom)')", cn)
        Try
            cn.Open()
            cm.ExecuteNonQuery()
            MessageBox.Show("Report installed successfully")
            Return True
        Catch e As Exception
            ' As in pInstallWHRP, a failure here is shown instead of reaching the caller.
            MessageBox.Show(e.Message)
        Finally
            If Not (cn.State = ConnectionState.Closed) Then cn.Close()
            ' Revalidating after either outcome keeps the button and password box in step with the
            ' database.
            pValidate(Nothing, Nothing)
        End Try
    End Function

    Private Function pInstallWHRP() As Boolean
        Dim cn As New OleDbConnection(App.ConnectionString(_SystemDB, _BackendDB))
        Dim cm As New OleDbCommand("UPDATE [tblReports] SET [46]=False WHERE ([Report Name]='frmReportWeeklyHoursAllProjects(Custom)')", cn)
        Try
            cn.Open()
            cm.ExecuteNonQuery()
            MessageBox.Show("Report installed successfully")
            Return True
        Catch e As Exception
            MessageBox.Show(e.Message)
        Finally
            If Not (cn.State = ConnectionState.Closed) Then cn.Close()
            pValidate(Nothing, Nothing)
        End Try
    End Function

    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click
        If (SelectedDBRow Is Nothing) Then Return
        ' ReportID 1 and unknown IDs make no database change.
        Select Case SelectedDBRow("ReportID")
            Case 1
            Case 2 ' Weekly Hours Report (Password)
                Me.pInstallWHR()
            Case 3 ' Weekly Hours Report All Projects (Password)
                Me.pInstallWHRP()
            Case Else
        End Select
        ' Also reached for ReportID 1, which runs no install function and so no Finally that
        ' revalidates.
        pValidate(Nothing, Nothing)
    End Sub

#End Region

End Class
