' Reads and writes the program's settings in the Windows registry, and lets a clean-up step save
' and then remove them. Most getters open keys with CreateSubKey, so reading a setting also
' creates its key when it is absent. Demo mode and install date pass through Encryption's 128-bit
' string functions on every read and write, so the stored value is Base64 text. Export writes the
' per-user key to a .reg file, and Delete removes the keys, so callers run Export first.
Imports Microsoft.Win32

''' <summary>
''' Per-user settings live under HKEY_CURRENT_USER at REGISTRYPATH_VBA. Demo mode and install date
''' are stored encrypted under HKEY_LOCAL_MACHINE at REGISTRYPATH_BRIROTEC.
''' </summary>
Public Class BRIROTECRegistry

    Public Const REGISTRYPATH_VBA As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"
    Public Const REGISTRYPATH_BRIROTEC As String = "SOFTWARE\Dalnotix\BRIROTEC"

#Region " General Settings (Storage based) state "

    Public Shared ReadOnly Property MSAccessFile() As String
        Get
            Dim objMSAccess As RegistryKey
            Dim strMSAccess As String = String.Empty
            ' A missing InstallRoot key or Path value leaves the result empty, and only a
            ' non-empty path gets the executable name appended.
            objMSAccess = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office\10.0\Access\InstallRoot")
            If Not objMSAccess Is Nothing Then
                strMSAccess = objMSAccess.GetValue("Path", "").ToString
                objMSAccess.Close()
            End If
            If strMSAccess.Length > 0 Then strMSAccess = System.IO.Path.Combine(strMSAccess, "MSACCESS.exe")
            Return strMSAccess
        End Get
    End Property

    Public Shared ReadOnly Property FrontendPath() As String
        Get
            Try
                ' A missing value makes GetValue return Nothing, so ToString throws and the fixed
                ' default folder is returned instead.
                Return Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).GetValue("FrontEndPath").ToString
            Catch
                Return "C:\Program Files\Project Tracker Pro"
            End Try
        End Get
    End Property

    Public Shared Property BackendPath() As String
        Get
            ' This getter has no fallback, so a missing BackEndPath throws to the caller.
            Return Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).GetValue("BackEndPath").ToString
        End Get
        Set(ByVal Value As String)
            Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).SetValue("BackEndPath", Value)
        End Set
    End Property

    Public Shared Property DemoMode() As Boolean
        Get
            Try
                Dim strDemo, strRegistry As String
                ' When DemoMode is absent, the default is the encrypted demo marker, so a fresh
                ' machine decrypts to demo mode. Any other decrypted text, including the
                ' registered marker, gives False.
                strRegistry = Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).GetValue("DemoMode", Encryption.EncryptString128Bit("RUNASDEMO", "YOUR_ENCRYPTION_KEY")).ToString
                strDemo = Encryption.DecryptString128Bit(strRegistry, "YOUR_ENCRYPTION_KEY")
                Return strDemo.Equals("RUNASDEMO")
            Catch
                ' Since there is not a current loaded language, return true by default
                Return True
            End Try
        End Get
        Set(ByVal Value As Boolean)
            Dim strValue As String
            If Value Then
                ' Both states are stored encrypted, but the getter only tests for the demo marker.
                strValue = Encryption.EncryptString128Bit("RUNASDEMO", "YOUR_ENCRYPTION_KEY")
            Else
                strValue = Encryption.EncryptString128Bit("RUNASREGISTERED", "YOUR_ENCRYPTION_KEY")
            End If
            Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).SetValue("DemoMode", strValue)
        End Set
    End Property

    Public Shared Property InstallDate() As Date
        Get
            Try
                Dim strInstallDate, strRegistry As String
                ' A missing InstallDate defaults to the current time, round-tripped through
                ' encryption without being written back. The text is parsed with the current
                ' culture, matching how the setter formats it.
                strRegistry = Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).GetValue("InstallDate", Encryption.EncryptString128Bit(Now.ToString, "YOUR_ENCRYPTION_KEY")).ToString
                strInstallDate = Encryption.DecryptString128Bit(strRegistry, "YOUR_ENCRYPTION_KEY")
                Return CType(strInstallDate, Date)
            Catch
                ' Return today's date
                Return Now()
            End Try
        End Get
        Set(ByVal Value As Date)
            Dim strRegistry As String
            strRegistry = Encryption.EncryptString128Bit(Value.ToString, "YOUR_ENCRYPTION_KEY")
            Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).SetValue("InstallDate", strRegistry)
        End Set
    End Property

    Public Shared Property CurrentMonday() As Date
        Get
            Dim strCurrentMonday As String
            strCurrentMonday = CStr(Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).GetValue("CurrentMonday"))
            If strCurrentMonday Is Nothing Then
                ' With nothing stored, this steps back to this week's Monday. Weekday with Monday
                ' first gives 1 to 7, so a Wednesday gives 3 and 2 days are subtracted, keeping
                ' the time of day.
                Return Now.Subtract(New TimeSpan(Weekday(Now, FirstDayOfWeek.Monday) - 1, 0, 0, 0))
            Else
                Return CType(strCurrentMonday, Date)
            End If
        End Get
        Set(ByVal Value As Date)
            Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA).SetValue("CurrentMonday", Value.ToString)
        End Set
    End Property

#End Region

    Public Shared Sub Export(ByVal Filename As String)
        Try
            Dim Process As New System.Diagnostics.Process()
            Dim key As RegistryKey

            ' Backup registry (if it exists)
            key = Registry.CurrentUser.OpenSubKey(REGISTRYPATH_VBA)

            ' Regedit runs only when the key exists, so no file is written for a user without
            ' settings. WaitForExit makes the export finish before any later Delete.
            If Not key Is Nothing Then
                Process.StartInfo.FileName = "regedit"
                Process.StartInfo.Arguments = "/s /e " & """" & Filename & """" & " " & """" & "HKEY_CURRENT_USER\SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings" & """"
                Process.Start()
                Process.WaitForExit()
            End If

        Catch

        End Try
    End Sub

    Public Shared Sub Delete()
        Try
            ' DeleteSubKey throws on a missing key or one with subkeys, and the shared Catch then
            ' skips the remaining deletions.
            Registry.CurrentUser.DeleteSubKey(REGISTRYPATH_VBA)
            Registry.LocalMachine.DeleteSubKey(System.IO.Path.GetDirectoryName(REGISTRYPATH_VBA))
            Registry.LocalMachine.DeleteSubKey(REGISTRYPATH_BRIROTEC)
        Catch

        End Try
    End Sub

End Class
