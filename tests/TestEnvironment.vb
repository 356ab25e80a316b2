Imports System.IO
Imports Microsoft.Win32

' The tests share one Mono registry (pointed at a folder of the run by tests/run) and WinForms state,
' so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestEnvironment

    ''' <summary>The folder the tests run from: every program and library is copied here.</summary>
    Public ReadOnly Property BinPath As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    Public Function NewTempFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "brirotec-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Runs one of the programs under Mono as the start commands do and returns what it printed.</summary>
    Public Function RunProgram(exe As String, arguments As String, workingFolder As String,
                               Optional environment As Dictionary(Of String, String) = Nothing,
                               Optional timeoutMs As Integer = 60000) As String
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(BinPath, exe) & """ " & arguments)
        info.WorkingDirectory = workingFolder
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        If environment IsNot Nothing Then
            For Each pair In environment
                info.EnvironmentVariables(pair.Key) = pair.Value
            Next
        End If
        Using proc As Process = Process.Start(info)
            Dim output As String = proc.StandardOutput.ReadToEnd() & proc.StandardError.ReadToEnd()
            Assert.True(proc.WaitForExit(timeoutMs), exe & " did not exit")
            Return output
        End Using
    End Function

    ''' <summary>
    ''' A demo database folder laid by the library from its DEMODB.zip, made the editor's current one as the
    ''' launcher leaves it: the registry's BackEndPath and LastUser (employee 1, allowed to edit templates)
    ''' and Databases.xml beside the program.
    ''' </summary>
    Public Function NewEditorDatabase() As String
        Dim data As String = IO.Path.Combine(NewTempFolder(), "Data")
        Assert.True(New Database().ExtractDemoDatabase(Nothing, data))
        Sqlite(IO.Path.Combine(data, "Backend.mdb"), "UPDATE [tblEmployees] SET [EditTemplates] = -1 WHERE [EmployeeID] = 1;")
        SetEditorUser(data, 1)
        IO.File.WriteAllText(IO.Path.Combine(BinPath, "Databases.xml"),
            "<Databases><Databases><Index>0</Index><Caption>Demo</Caption><Path>" & IO.Path.Combine(data, "Backend.mdb") &
            "</Path><Selected>true</Selected></Databases></Databases>")
        Return data
    End Function

    Public Sub SetEditorUser(data As String, employeeID As Integer)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings")
            key.SetValue("BackEndPath", data)
            key.SetValue("LastUser", employeeID)
            key.Flush() ' on disk now, for the editor started as its own process
        End Using
    End Sub

    ''' <summary>Runs SQL on a database file with the sqlite3 program and returns what it printed.</summary>
    Public Function Sqlite(database As String, sql As String) As String
        Dim info As New ProcessStartInfo("sqlite3", """" & database & """")
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.RedirectStandardOutput = True
        Using proc As Process = Process.Start(info)
            proc.StandardInput.Write(sql)
            proc.StandardInput.Close()
            Dim output As String = proc.StandardOutput.ReadToEnd()
            proc.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>A dialog's title, and a message box's text after it.</summary>
    Public Function Describe(dlg As Form) As String
        Dim text As Reflection.FieldInfo = dlg.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If text Is Nothing Then Return dlg.Text.Trim
        Return dlg.Text.Trim & ": " & CStr(text.GetValue(dlg))
    End Function

End Module
