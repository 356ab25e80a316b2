' Shared properties read and write the application's settings in the Windows registry, so callers
' never open keys themselves. Per-user values (backend folder, stored Monday) are plain strings
' under the current-user key. Demo status and install date pass through the 128-bit encryption
' helper with one fixed passphrase and sit under the local-machine key. Getters fall back to
' defaults when a value is absent.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' Per-user settings live under HKEY_CURRENT_USER at REGISTRYPATH_VBA, and machine-wide status
''' under HKEY_LOCAL_MACHINE at REGISTRYPATH_BRIROTEC.
''' </summary>
Public Class BRIROTECRegistry
    Public Const REGISTRYPATH_VBA As String = "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings"
    Public Const REGISTRYPATH_BRIROTEC As String = "SOFTWARE\Dalnotix\BRIROTEC"

    Public Shared ReadOnly Property MSAccessFile() As String
        Get
            ' Looks up the Access install root; the executable name is appended to the folder
            ' stored in its Path value.
            Dim rk As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Office\10.0\Access\InstallRoot")
            Dim strMSAccessPath As String
            Try
                If Not (rk Is Nothing) Then
                    strMSAccessPath = rk.GetValue("Path", "").ToString
                End If
                ' Only a non-empty install folder gets the executable name, so an empty Path value
                ' stays empty.
                If strMSAccessPath.Length > 0 Then
                    strMSAccessPath = IO.Path.Combine(strMSAccessPath, "MSACCESS.exe")
                End If
            Catch ex As Exception
                MessageBox.Show("There was a problem locating Microsoft Access" & Environment.NewLine & ex.Message, "Registry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If Not (rk Is Nothing) Then rk.Close()
            End Try
            MSAccessFile = strMSAccessPath
        End Get
    End Property
    Public Shared ReadOnly Property FrontendPath() As String
        Get
            Return App.Path
        End Get
    End Property
    Public Shared Property BackendPath() As String
        Get
            Try
                ' CreateSubKey opens the key or creates it. A missing BackEndPath value makes
                ' ToString throw, and the catch then supplies the default.
                Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA)
                    Return rk.GetValue("BackEndPath").ToString
                End Using
            Catch ex As Exception
                ' Default backend: a Data folder beside the application, for example
                ' App.Path\Data.
                Return IO.Path.Combine(App.Path, "Data")
            End Try
        End Get
        Set(ByVal Value As String)
            Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA)
                rk.SetValue("BackEndPath", Value)
            End Using
        End Set
    End Property

    Public Shared Property DemoMode() As Boolean
        Get
            ' The default passed to GetValue is the encrypted demo marker, so an absent value
            ' decrypts to demo status.
            Dim strStatus As String = Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).GetValue("DemoMode", Encryption.EncryptString128Bit("RUNASDEMO", "DALNOTIX")).ToString
            strStatus = Encryption.DecryptString128Bit(strStatus, "DALNOTIX")
            ' Only the exact registered marker turns demo mode off; any other decrypted text
            ' leaves it on.
            If strStatus.Equals("RUNASREGISTERED") Then
                DemoMode = False
            Else
                DemoMode = True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim strStatus As String
            If Value Then
                strStatus = Encryption.EncryptString128Bit("RUNASDEMO", "DALNOTIX")
            Else
                strStatus = Encryption.EncryptString128Bit("RUNASREGISTERED", "DALNOTIX")
            End If
            Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).SetValue("DemoMode", strStatus)
        End Set
    End Property

    Public Shared Property InstallDate() As DateTime
        Get
            ' An absent value yields the encrypted current time without storing it, so repeated
            ' reads drift until a value is written.
            Dim strInstallDate As String = Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).GetValue("InstallDate", Encryption.EncryptString128Bit(Now.ToString, "DALNOTIX")).ToString
            If strInstallDate Is Nothing Then
                strInstallDate = ""
            End If
            ' Only an empty stored value is replaced and persisted with the current time.
            If strInstallDate.ToString.Length = 0 Then
                strInstallDate = Encryption.EncryptString128Bit(Now.ToString, "DALNOTIX")
                Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).SetValue("InstallDate", strInstallDate)
            End If
            ' The decrypted text is parsed with CDate, so it must match the format that
            ' Value.ToString produced.
            Return CDate(Encryption.DecryptString128Bit(strInstallDate, "DALNOTIX"))
        End Get
        Set(ByVal Value As DateTime)
            Dim strInstallDate As String = Encryption.EncryptString128Bit(Value.ToString, "DALNOTIX")
            Registry.LocalMachine.CreateSubKey(REGISTRYPATH_BRIROTEC).SetValue("InstallDate", strInstallDate)
        End Set
    End Property

    Public Shared Property CurrentMonday() As DateTime
        Get
            Dim strCurrentMonday As String
            Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA)
                strCurrentMonday = CType(rk.GetValue("CurrentMonday"), String)
            End Using
            If strCurrentMonday Is Nothing Then
                Dim RightNow As DateTime = Now()
                ' With Monday as the first day, Weekday runs 1 to 7. On a Thursday it returns 4,
                ' so 3 days are subtracted to reach Monday, keeping the current time of day. The
                ' result is not saved.
                Dim ts As New TimeSpan(Weekday(Now, FirstDayOfWeek.Monday) - 1, 0, 0, 0)
                Return RightNow - ts
            End If
            Return CDate(strCurrentMonday)
        End Get
        Set(ByVal Value As DateTime)
            Using rk As RegistryKey = Registry.CurrentUser.CreateSubKey(REGISTRYPATH_VBA)
                ' Stored as culture-formatted text and read back with CDate.
                rk.SetValue("CurrentMonday", Value.ToString)
            End Using
        End Set
    End Property
End Class
