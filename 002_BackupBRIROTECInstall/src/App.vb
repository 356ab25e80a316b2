Option Explicit On
Imports Microsoft.Win32

Module App

    Public ReadOnly Property Path() As String
        Get
            Return System.AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    Public Sub Main()

        ' Any error stops the whole run silently, and the tool still exits normally.
        Try

            Dim pstrFrontendPath As String = BRIROTECRegistry.FrontendPath
            ' The folder name is six date digits, a dash, then six time digits, so each run gets
            ' its own folder unless two runs fall in the same second.
            Dim pstrBackupPath As String = "C:\Program Files\Project Tracker Pro\Backup\" & Now().ToString("MMddyy-HHmmss")

            ' Verify that we have a BRIROTEC install
            If Not System.IO.Directory.Exists(pstrFrontendPath) Then Exit Sub
            ' The backup folder is created only after the install folder is confirmed, so a
            ' missing install leaves nothing on disk.
            System.IO.Directory.CreateDirectory(pstrBackupPath)

            Dim strPath, strFilename As String

            ' Only the backup and data folders are spared. They are matched by full upper-cased
            ' path, with the platform's separator read as \, so they are skipped only when the
            ' front end sits at that fixed location.
            For Each strPath In System.IO.Directory.GetDirectories(pstrFrontendPath)

                ' Make sure to leave backup directory alone
                If Not strPath.Replace(System.IO.Path.DirectorySeparatorChar, "\"c).ToUpper.Equals("C:\PROGRAM FILES\PROJECT TRACKER PRO\BACKUP") And Not strPath.Replace(System.IO.Path.DirectorySeparatorChar, "\"c).ToUpper.Equals("C:\PROGRAM FILES\PROJECT TRACKER PRO\DATA") Then

                    ' Move the directory to the backup folder
                    Console.WriteLine("Backing-up " & strPath & "...")
                    strFilename = System.IO.Path.Combine(pstrBackupPath, System.IO.Path.GetFileName(strPath))
                    Try
                        ' A move that fails leaves the item in place, and the loop goes on to the
                        ' next entry.
                        System.IO.Directory.Move(strPath, strFilename)
                    Catch ex As Exception
                        ' No need to blow up trying to move a file that is in a resource lock... the uninstall will get it for sure
                    End Try
                End If
            Next

            ' Only top-level files are handled here, because subfolders were already moved by the
            ' loop above.
            For Each strPath In System.IO.Directory.GetFiles(pstrFrontendPath)
                Console.WriteLine("Backing-up " & strPath & "...")
                strFilename = System.IO.Path.Combine(pstrBackupPath, System.IO.Path.GetFileName(strPath))
                ' We do not want the database.xml file to get erased
                If Not strPath.Replace(System.IO.Path.DirectorySeparatorChar, "\"c).ToUpper.Equals("C:\PROGRAM FILES\PROJECT TRACKER PRO\DATABASES.XML") Then
                    Try
                        System.IO.File.Move(strPath, strFilename)
                    Catch ex As Exception
                        ' No need to blow up trying to move a file that is in a resource lock... the uninstall will get it for sure
                    End Try
                End If
            Next

            Console.WriteLine("Removing shortcuts...")

            'Desktop
            strFilename = System.IO.Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), _
                "Project Tracker Pro.lnk")
            If System.IO.File.Exists(strFilename) Then System.IO.File.Delete(strFilename)

            'Quick Launch
            strFilename = System.IO.Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                "Microsoft\Internet Explorer\Quick Launch\Project Tracker Pro.lnk")
            If System.IO.File.Exists(strFilename) Then System.IO.File.Delete(strFilename)

            'All Users Desktop
            strFilename = System.IO.Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory), _
                "Project Tracker Pro.lnk")
            If System.IO.File.Exists(strFilename) Then System.IO.File.Delete(strFilename)

            'Start Menu
            strFilename = System.IO.Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.StartMenu), _
                "Project Tracker Pro")
            ' A recursive delete removes the program group folder together with every shortcut in
            ' it.
            If System.IO.Directory.Exists(strFilename) Then System.IO.Directory.Delete(strFilename, True)

            'BRIROTEC
            strFilename = System.IO.Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu), _
                "Programs\Project Tracker Pro")
            If System.IO.Directory.Exists(strFilename) Then System.IO.Directory.Delete(strFilename, True)

            Console.WriteLine("Backing-up registry...")
            strFilename = System.IO.Path.Combine(pstrBackupPath, "HKCU.reg")
            Try
                ' The export must finish before Delete, since Delete removes the key that the
                ' export reads.
                BRIROTECRegistry.Export(strFilename)
                BRIROTECRegistry.Delete()
            Catch
            End Try

        Catch ex As Exception

        End Try
    End Sub

End Module
