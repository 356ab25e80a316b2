Imports System.IO

''' <summary>
''' Each test runs the backup program in a fresh temp folder, with HOME and MONO_REGISTRY_PATH
''' pointed into that folder, and then checks the folders, the files and the registry it leaves
''' behind.
''' </summary>
Public Class BackupTests

    ''' <summary>
    ''' The key that holds FrontEndPath, the install folder the program reads; the first test also
    ''' checks that the program deletes the whole key.
    ''' </summary>
    Private Const SettingsKey As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"

    ' Mono keeps each registry key as a folder with a values.xml file.
    Private Shared Sub WriteRegistryValue(root As String, key As String, name As String, value As String)
        ' Lays the key out as Mono does, as a lower-case path with forward slashes, so SettingsKey
        ' becomes software/vb and vba program settings/... under the given root; the first test's
        ' last assert uses the same transform to see that the key was removed.
        Dim folder As String = IO.Path.Combine(root, key.Replace("\", "/").ToLowerInvariant())
        Directory.CreateDirectory(folder)
        File.WriteAllText(IO.Path.Combine(folder, "values.xml"),
            "<values><value name=""" & name & """ type=""string"">" & value & "</value></values>")
    End Sub

    <Fact>
    Public Sub MovesTheInstallRemovesShortcutsAndSettings()
        Dim run As String = NewTempFolder()
        Dim home As String = IO.Path.Combine(run, "home")
        Dim install As String = IO.Path.Combine(run, "install")
        Dim work As String = IO.Path.Combine(run, "work")
        For Each folder In {IO.Path.Combine(install, "Help"), IO.Path.Combine(install, "MidaRix Support"),
                            IO.Path.Combine(home, "Desktop"), IO.Path.Combine(work, "Project Tracker Pro")}
            Directory.CreateDirectory(folder)
        Next
        File.WriteAllText(IO.Path.Combine(install, "MidaRix.exe"), "x")
        File.WriteAllText(IO.Path.Combine(install, "Databases.xml"), "<x/>")
        File.WriteAllText(IO.Path.Combine(home, "Desktop", "Project Tracker Pro.lnk"), "x")
        ' The install path reaches the program only through this registry value, stored under the
        ' HOME the program is given.
        WriteRegistryValue(IO.Path.Combine(home, ".mono", "registry", "CurrentUser"), SettingsKey, "FrontEndPath", install)

        Dim output As String = RunProgram("BackupBRIROTECInstall.exe", "", work, New Dictionary(Of String, String) From {
            {"HOME", home}, {"MONO_REGISTRY_PATH", IO.Path.Combine(run, "registry")}})

        Assert.Contains("Backing-up " & IO.Path.Combine(install, "Help") & "...", output)
        Assert.Contains("Removing shortcuts...", output)
        Assert.Contains("Backing-up registry...", output)
        ' The backup root is the fixed Windows path, laid relative to the working folder here.
        Dim backups As String = IO.Path.Combine(work, "C:", "Program Files", "Project Tracker Pro", "Backup")
        ' Single fails when no backup folder or more than one was made, so one run makes exactly
        ' one folder.
        Dim backup As String = Directory.GetDirectories(backups).Single()
        ' The folder is named by two groups of six digits joined by a dash.
        Assert.Matches("^\d{6}-\d{6}$", IO.Path.GetFileName(backup))
        Assert.True(Directory.Exists(IO.Path.Combine(backup, "MidaRix Support")))
        Assert.True(File.Exists(IO.Path.Combine(backup, "MidaRix.exe")))
        ' With an install outside the default path, nothing is left in it: even Databases.xml is
        ' moved or removed.
        Assert.Empty(Directory.GetFileSystemEntries(install))
        Assert.False(File.Exists(IO.Path.Combine(home, "Desktop", "Project Tracker Pro.lnk")))
        Assert.False(Directory.Exists(IO.Path.Combine(work, "Project Tracker Pro")))
        Assert.False(Directory.Exists(IO.Path.Combine(home, ".mono", "registry", "CurrentUser",
            SettingsKey.Replace("\", "/").ToLowerInvariant())))
    End Sub

    <Fact>
    Public Sub SparesBackupDataAndDatabasesListAtTheDefaultInstall()
        Dim run As String = NewTempFolder()
        ' Under the temp folder, which is also the working folder, the Windows path in
        ' FrontEndPath lands on this folder, so this is the default install.
        Dim install As String = IO.Path.Combine(run, "C:", "Program Files", "Project Tracker Pro")
        Directory.CreateDirectory(IO.Path.Combine(install, "Data"))
        Directory.CreateDirectory(IO.Path.Combine(install, "Help"))
        File.WriteAllText(IO.Path.Combine(install, "Databases.xml"), "<x/>")
        WriteRegistryValue(IO.Path.Combine(run, ".mono", "registry", "CurrentUser"), SettingsKey, "FrontEndPath", "C:\Program Files\Project Tracker Pro")

        RunProgram("BackupBRIROTECInstall.exe", "", run, New Dictionary(Of String, String) From {
            {"HOME", run}, {"MONO_REGISTRY_PATH", IO.Path.Combine(run, "registry")}})

        ' At the default install only Data and Databases.xml stay, next to the Backup folder,
        ' which sits inside the install itself; the names are sorted so their order on disk does
        ' not matter.
        Assert.Equal({"Backup", "Data", "Databases.xml"}, Directory.GetFileSystemEntries(install).Select(Function(e) IO.Path.GetFileName(e)).OrderBy(Function(e) e))
        Dim backup As String = Directory.GetDirectories(IO.Path.Combine(install, "Backup")).Single()
        Assert.True(Directory.Exists(IO.Path.Combine(backup, "Help")))
    End Sub

    <Fact>
    Public Sub DoesNothingWithoutAnInstall()
        Dim run As String = NewTempFolder()
        Dim output As String = RunProgram("BackupBRIROTECInstall.exe", "", run, New Dictionary(Of String, String) From {
            {"HOME", run}, {"MONO_REGISTRY_PATH", IO.Path.Combine(run, "registry")}})
        ' With no FrontEndPath value the program prints nothing and makes no backup root.
        Assert.Equal("", output.Trim())
        Assert.False(Directory.Exists(IO.Path.Combine(run, "C:")))
    End Sub

End Class
