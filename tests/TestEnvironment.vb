Imports System.IO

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

End Module
