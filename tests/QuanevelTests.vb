Imports System.IO
Imports Microsoft.Win32

Public Class QuanevelTests
    ''' <summary>
    ''' Settings key under HKEY_CURRENT_USER; the BackEndPath written here is what the test expects
    ''' back as DatabasePath in Startup.xml.
    ''' </summary>
    Private Const SettingsKey As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"

    Private Shared Sub SetBackEndPath(value As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsKey)
            key.SetValue("BackEndPath", value)
        End Using
    End Sub

    ''' <summary>
    ''' Each parameter gets a distinct value so the assertions can tell fields apart, and the
    ''' project name holds the XML-special characters &lt; and &amp; to check that they survive
    ''' writing and reading.
    ''' </summary>
    Private Shared Function NewCall() As QUANEVEL.VBAMidaRix
        Dim midaRix As New QUANEVEL.VBAMidaRix
        midaRix.ProjectID = 42
        midaRix.ProjectName = "Bridge <A&B>"
        midaRix.ContactID = 11
        midaRix.InvoiceID = 99
        midaRix.TemplateType = 3
        midaRix.ReportName = "/data/MidaRix Support/Templates/Invoice.ptt"
        midaRix.CreateReport = True
        midaRix.InvoiceDetails2 = 1234.5
        midaRix.UserNameID = 5
        midaRix.EnvelopeMailingAddress = "1 Main St" & vbCrLf & "Town"
        Return midaRix
    End Function

    <Fact>
    Public Sub CreateXMLFileWritesEveryParameterAndTheBackEndPath()
        Dim frontEnd As String = NewTempFolder()
        SetBackEndPath("/srv/ptp/Data")
        ' A stale Startup.xml is placed first; it holds no valid XML, so reading back one row
        ' shows CreateXMLFile replaced it.
        File.WriteAllText(IO.Path.Combine(frontEnd, "Startup.xml"), "old")

        NewCall().CreateXMLFile(frontEnd)

        Dim ds As New QUANEVEL.dsStartup
        ds.ReadXml(IO.Path.Combine(frontEnd, "Startup.xml"))
        Assert.Equal(1, ds.StartupParameters.Count)
        Dim row As QUANEVEL.dsStartup.StartupParametersRow = ds.StartupParameters(0)
        Assert.Equal(42, row.ProjectID)
        Assert.Equal("Bridge <A&B>", row.ProjectName)
        Assert.Equal(11, row.ContactID)
        Assert.Equal(99, row.InvoiceID)
        Assert.Equal(3, row.TemplateType)
        Assert.Equal("/data/MidaRix Support/Templates/Invoice.ptt", row.ReportName)
        Assert.True(row.CreateReport)
        Assert.Equal(1234.5, row.InvoiceDetails2)
        Assert.Equal(5, row.UserNameID)
        ' DatabasePath is not set on the call object, so this value can only come from the
        ' registry's BackEndPath.
        Assert.Equal("/srv/ptp/Data", row.DatabasePath)
    End Sub

    <Fact>
    Public Sub StartMidaRixFailsWhenTheEditorIsMissing()
        Dim frontEnd As String = NewTempFolder()
        SetBackEndPath("/srv/ptp/Data")
        Dim midaRix As QUANEVEL.VBAMidaRix = NewCall()

        ' The front-end folder has no MidaRix.exe, so the start fails and ErrorMessage is filled.
        Assert.False(midaRix.StartMidaRix(frontEnd))
        Assert.False(String.IsNullOrEmpty(midaRix.ErrorMessage))
        ' The parameters are written before the start is tried.
        Assert.True(File.Exists(IO.Path.Combine(frontEnd, "Startup.xml")))

        ' no BackEndPath yet: no parameters are written, so the editor is not started
        File.Copy("/bin/true", IO.Path.Combine(frontEnd, "MidaRix.exe"))
        ' CreateSubKey reopens the key writable so DeleteValue can remove BackEndPath.
        Registry.CurrentUser.CreateSubKey(SettingsKey).DeleteValue("BackEndPath")
        Assert.False(midaRix.StartMidaRix(frontEnd))
        ' Startup.xml existed from the first call, so this expects a start without BackEndPath to
        ' remove the earlier file too.
        Assert.False(File.Exists(IO.Path.Combine(frontEnd, "Startup.xml")))
    End Sub

    <Fact>
    Public Sub CopyImageFileToClipboardReportsMissingAndUnreadableFiles()
        Dim folder As String = NewTempFolder()
        Dim clip As New QUANEVEL.VBAClipboard
        Dim picture As String = IO.Path.Combine(folder, "map.png")
        ' A real 4×3 PNG is saved, while notes.png has a .png name but text contents, so a file's
        ' extension alone is not enough to pass.
        Using bmp As New Bitmap(4, 3)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim notPicture As String = IO.Path.Combine(folder, "notes.png")
        File.WriteAllText(notPicture, "not an image")

        Assert.True(clip.CopyImageFileToClipboard(picture))
        Assert.False(clip.CopyImageFileToClipboard(IO.Path.Combine(folder, "missing.png")))
        Assert.Contains("was not found", clip.ErrorMessage)
        Assert.False(clip.CopyImageFileToClipboard(notPicture))
        ' A file that cannot be read as an image fails with a message other than the not-found
        ' one.
        Assert.DoesNotContain("was not found", clip.ErrorMessage)
        clip.Clear()
        ' After Clear, no image is left on the clipboard, including the one copied from map.png.
        Assert.False(Clipboard.ContainsImage())
    End Sub

End Class
