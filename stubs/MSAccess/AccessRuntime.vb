' Stand-in for the Microsoft Access runtime (MSACCESS.exe) that BRIROTECLaunch starts with
' /RUNTIME <front end> /WrkGrp <workgroup file> /User <name> /Pwd <password>. It opens the front end
' and the workgroup file (SQLite files here, as the Jet stand-in keeps .mde/.mdw/.mdb), shows what
' it opened, relinks the front end to the backend folder in the registry and, as the front end's
' VBA does, signs an employee of the backend in (registry LastUser, the editor's user) and hands
' over to the editor through QUANEVEL's VBAMidaRix.StartMidaRix.
' "MSACCESS.exe /INSTALL" is its setup: it registers the runtime under the Office 10.0 InstallRoot
' key and lays Frontend.mde and Project Tracker Pro.mdw beside itself (the install folder).
Imports System.IO
Imports Microsoft.Win32
Imports Mono.Data.Sqlite

Public Module AccessRuntime
    Friend Const INSTALLROOT_KEY As String = "SOFTWARE\Microsoft\Office\10.0\Access\InstallRoot"
    Friend Const SETTINGS_KEY As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"
    Friend Const FRONTEND_FILE As String = "Frontend.mde"
    Friend Const WORKGROUP_FILE As String = "Project Tracker Pro.mdw"

    <STAThread()> _
    Function Main(ByVal Args() As String) As Integer
        Dim Frontend As String = Nothing
        Dim Workgroup As String = Nothing
        Dim User As String = "Admin"
        Dim i As Integer

        Try
            Do While i < Args.Length
                Select Case Args(i).ToUpperInvariant
                    Case "/INSTALL"
                        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
                        If i + 1 < Args.Length Then Folder = Args(i + 1)
                        Try
                            Install(Folder)
                        Catch ex As Exception
                            Console.Error.WriteLine("Install failed: " & ex.Message)
                            Return 1
                        End Try
                        Console.WriteLine("Access runtime registered in " & Folder & "; " & FRONTEND_FILE & " and " & WORKGROUP_FILE & " laid there.")
                        Return 0
                    Case "/RUNTIME"
                        i += 1 : If i < Args.Length Then Frontend = Args(i)
                    Case "/WRKGRP"
                        i += 1 : If i < Args.Length Then Workgroup = Args(i)
                    Case "/USER"
                        i += 1 : If i < Args.Length Then User = Args(i)
                    Case "/PWD"
                        i += 1
                    Case Else
                        If Not Args(i).StartsWith("/") And Frontend Is Nothing Then Frontend = Args(i)
                End Select
                i += 1
            Loop

            Application.EnableVisualStyles()
            If Frontend Is Nothing OrElse Not File.Exists(Frontend) Then
                MessageBox.Show("The database '" & Frontend & "' could not be found.", "Microsoft Access", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return 1
            End If
            If Workgroup IsNot Nothing Then
                If Not File.Exists(Workgroup) Then
                    MessageBox.Show("The workgroup information file '" & Workgroup & "' is missing or opened exclusively by another user.", "Microsoft Access", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return 1
                End If
                If Not IsAccount(Workgroup, User) Then
                    MessageBox.Show("Not a valid account name or password.", "Microsoft Access", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return 1
                End If
            End If
            WaitForLauncher()
            Application.Run(New FrontendForm(Path.GetFullPath(Frontend), Workgroup, User))
            Return 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Microsoft Access", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Registers the runtime folder and lays the front-end files unless they are already there,
    ''' so a second install keeps the front end's settings.
    ''' </summary>
    Sub Install(ByVal Folder As String)
        Directory.CreateDirectory(Folder)
        Registry.LocalMachine.CreateSubKey(INSTALLROOT_KEY).SetValue("Path", Folder)

        Dim FrontendFile As String = Path.Combine(Folder, FRONTEND_FILE)
        If Not File.Exists(FrontendFile) Then
            Execute(FrontendFile, "CREATE TABLE Settings (SettingName TEXT(50) PRIMARY KEY, SettingValue TEXT(255))")
            Execute(FrontendFile, "INSERT INTO Settings (SettingName, SettingValue) VALUES (@Name, @Value)", "LastLinkPath", "C:\")
        End If

        Dim WorkgroupFile As String = Path.Combine(Folder, WORKGROUP_FILE)
        If Not File.Exists(WorkgroupFile) Then
            Execute(WorkgroupFile, "CREATE TABLE Accounts (Name TEXT(20) PRIMARY KEY, IsGroup INTEGER)")
            For Each Account As String In New String() {"Admins", "Users"}
                Execute(WorkgroupFile, "INSERT INTO Accounts (Name, IsGroup) VALUES (@Name, @Value)", Account, "1")
            Next
            For Each Account As String In New String() {"Admin", "SysAdmin"}
                Execute(WorkgroupFile, "INSERT INTO Accounts (Name, IsGroup) VALUES (@Name, @Value)", Account, "0")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mono's file registry shows a value another process wrote only once that process exits or
    ''' about 3 s later, and the launcher writes BackEndPath just before starting this. So the front
    ''' end waits for the launcher (its parent) to exit, 4 s at most, before it reads the registry.
    ''' </summary>
    Sub WaitForLauncher()
        Dim Launcher As Integer = ParentId()
        If Launcher = 0 Then Exit Sub
        Dim Until As DateTime = DateTime.Now.AddSeconds(4)
        Do While ParentId() = Launcher AndAlso DateTime.Now < Until
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    Private Function ParentId() As Integer
        Try
            Dim Stat As String = File.ReadAllText("/proc/self/stat")
            Return CInt(Stat.Substring(Stat.LastIndexOf(")"c) + 2).Split(" "c)(1))
        Catch
            Return 0
        End Try
    End Function

    Function IsAccount(ByVal WorkgroupFile As String, ByVal User As String) As Boolean
        Return CInt(Query(WorkgroupFile, "SELECT COUNT(*) FROM Accounts WHERE IsGroup = 0 AND Name = @Name COLLATE NOCASE", User)) > 0
    End Function

    Function Execute(ByVal File As String, ByVal Sql As String, ByVal ParamArray Values() As String) As Integer
        Using Conn As New SqliteConnection("Data Source=" & File), Cmd As SqliteCommand = Prepare(Conn, Sql, Values)
            Conn.Open()
            Return Cmd.ExecuteNonQuery()
        End Using
    End Function

    Function Query(ByVal File As String, ByVal Sql As String, ByVal ParamArray Values() As String) As Object
        Using Conn As New SqliteConnection("Data Source=" & File), Cmd As SqliteCommand = Prepare(Conn, Sql, Values)
            Conn.Open()
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Function Table(ByVal File As String, ByVal Sql As String) As DataTable
        Using Adapter As New SqliteDataAdapter(Sql, "Data Source=" & File)
            Table = New DataTable
            Adapter.Fill(Table)
        End Using
    End Function

    Private Function Prepare(ByVal Conn As SqliteConnection, ByVal Sql As String, ByVal Values() As String) As SqliteCommand
        Dim Cmd As New SqliteCommand(Sql, Conn)
        If Values.Length > 0 Then Cmd.Parameters.AddWithValue("@Name", Values(0))
        If Values.Length > 1 Then Cmd.Parameters.AddWithValue("@Value", Values(1))
        Return Cmd
    End Function

End Module

''' <summary>
''' The opened front end: what was opened, the backend it links to, the employee signed in and the
''' hand-over to MidaRix.
''' </summary>
Public Class FrontendForm
    Inherits Form

    Private ReadOnly _Frontend As String
    Private ReadOnly lstInfo As New ListBox
    Private ReadOnly cboEmployee As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Private WithEvents btnMidaRix As New Button
    Private WithEvents btnClose As New Button

    Public Sub New(ByVal Frontend As String, ByVal Workgroup As String, ByVal User As String)
        _Frontend = Frontend
        Me.Text = "Project Tracker Pro - " & Path.GetFileName(Frontend)
        Me.ClientSize = New Size(520, 260)
        lstInfo.SetBounds(8, 8, 504, 180)
        cboEmployee.SetBounds(80, 196, 432, 24)
        lstInfo.HorizontalScrollbar = True
        btnMidaRix.SetBounds(8, 228, 100, 26)
        btnMidaRix.Text = "&MidaRix"
        btnClose.SetBounds(412, 228, 100, 26)
        btnClose.Text = "&Close"
        Me.Controls.AddRange(New Control() {lstInfo, New Label With {.Text = "Employee:", .Bounds = New Rectangle(8, 199, 70, 20)}, cboEmployee, btnMidaRix, btnClose})

        lstInfo.Items.Add("Front end: " & Frontend)
        lstInfo.Items.Add("Workgroup: " & If(Workgroup, "(none)"))
        lstInfo.Items.Add("User: " & User)
        pLink()
    End Sub

    ''' <summary>
    ''' The front end keeps the folder its tables are linked to in Settings.LastLinkPath and relinks
    ''' when the backend folder in the registry differs (the launcher's Reset Database Link sets it
    ''' back to C:\ to force this).
    ''' </summary>
    Private Sub pLink()
        Dim Backend As String = CType(Registry.CurrentUser.CreateSubKey(AccessRuntime.SETTINGS_KEY).GetValue("BackEndPath"), String)
        Dim LastLink As String = CType(AccessRuntime.Query(_Frontend, "SELECT SettingValue FROM Settings WHERE SettingName = @Name", "LastLinkPath"), String)

        lstInfo.Items.Add("Backend: " & If(Backend Is Nothing, "(not set)", Path.Combine(Backend, "Backend.mdb")))
        lstInfo.Items.Add("Current Monday: " & CType(Registry.CurrentUser.CreateSubKey(AccessRuntime.SETTINGS_KEY).GetValue("CurrentMonday", "(not set)"), String))
        If Backend Is Nothing OrElse Not File.Exists(Path.Combine(Backend, "Backend.mdb")) Then
            lstInfo.Items.Add("Tables not linked: the backend database was not found.")
            btnMidaRix.Enabled = False
        ElseIf Backend.Equals(LastLink) Then
            lstInfo.Items.Add("Tables linked to " & Backend)
        Else
            AccessRuntime.Execute(_Frontend, "UPDATE Settings SET SettingValue = @Value WHERE SettingName = @Name", "LastLinkPath", Backend)
            lstInfo.Items.Add("Tables relinked from " & LastLink & " to " & Backend)
        End If
        If btnMidaRix.Enabled Then pListEmployees(Path.Combine(Backend, "Backend.mdb"))
    End Sub

    ''' <summary>
    ''' The sign-in: the employees of the linked backend, the one signed in last preselected.
    ''' </summary>
    Private Sub pListEmployees(ByVal Backend As String)
        cboEmployee.DisplayMember = "Name"
        cboEmployee.ValueMember = "EmployeeID"
        cboEmployee.DataSource = AccessRuntime.Table(Backend, "SELECT EmployeeID, TRIM(IFNULL(FirstName, '') || ' ' || IFNULL(LastName, '')) AS Name FROM tblEmployees ORDER BY EmployeeID")
        Dim LastUser As Object = Registry.CurrentUser.CreateSubKey(AccessRuntime.SETTINGS_KEY).GetValue("LastUser")
        If LastUser IsNot Nothing Then cboEmployee.SelectedValue = CLng(LastUser)
        If cboEmployee.SelectedIndex < 0 AndAlso cboEmployee.Items.Count > 0 Then cboEmployee.SelectedIndex = 0
        btnMidaRix.Enabled = cboEmployee.SelectedIndex >= 0
    End Sub

    Private Sub FrontendForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If btnMidaRix.Enabled Then btnMidaRix.PerformClick()
    End Sub

    ''' <summary>
    ''' What the front end's VBA does to open the editor: the employee signed in becomes the editor's
    ''' user (LastUser), then StartMidaRix writes Startup.xml beside the front end and starts
    ''' MidaRix.exe /ReadXML from there.
    ''' </summary>
    Private Sub btnMidaRix_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMidaRix.Click
        Dim Editor As New QUANEVEL.VBAMidaRix
        Using Settings As RegistryKey = Registry.CurrentUser.CreateSubKey(AccessRuntime.SETTINGS_KEY)
            Settings.SetValue("LastUser", CInt(cboEmployee.SelectedValue))
            Settings.Flush() ' on disk before the editor reads it
        End Using
        lstInfo.Items.Add("Signed in: " & cboEmployee.Text)
        Editor.GeneralProgram = True
        If Editor.StartMidaRix(Path.GetDirectoryName(_Frontend)) Then
            lstInfo.Items.Add("MidaRix started.")
        Else
            lstInfo.Items.Add("MidaRix could not be started: " & Editor.ErrorMessage)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
