Imports C1.C1Zip
Imports System.IO

''' <summary>
''' Extracts every entry of a zip archive with C1ZipFile. It raises ExtractProgress per entry and
''' forwards the library's Progress as EntryProgress.
''' </summary>
Public Class BRIROTECZip
    Private _ZipFileName As String
    Private WithEvents _ZipFile As C1ZipFile
    Private _ExtractPath As String

    Public Sub New(ByVal ZipFileName As String)
        _ZipFileName = ZipFileName
        _ZipFile = New C1ZipFile()
    End Sub

    Public Sub New(ByVal ZipFileName As String, ByVal ExtractPath As String)
        _ZipFileName = ZipFileName
        _ExtractPath = ExtractPath
        _ZipFile = New C1ZipFile()
    End Sub

    'the delegate signature for ExtractProgressEvent and EntryProgressEvent
    Public Delegate Sub ExtractProgressEventHandler(ByVal FileName As String, ByVal Position As Integer, _
            ByVal Total As Integer, ByRef Cancel As Boolean)
    Public Delegate Sub EntryProgressEventHandler(ByVal FileName As String, ByVal FileLength As Integer, _
            ByVal Position As Integer, ByRef Cancel As Boolean)

    'Raised inside the Extract() method for progress notification
    Public Event ExtractProgress As ExtractProgressEventHandler
    'Raised by the underlying ZipFile object during
    'it's virtual Extract method
    Public Event EntryProgress As EntryProgressEventHandler

    Public ReadOnly Property ZipFileName() As String
        Get
            Return _ZipFileName
        End Get
    End Property

    Public Property ExtractPath() As String
        Get
            Return _ExtractPath
        End Get
        Set(ByVal Value As String)
            _ExtractPath = Value
        End Set
    End Property

    Public Function Extract() As Boolean
        Return Extract(_ExtractPath, False)
    End Function

    Public Function Extract(ByVal ExtractPath As String) As Boolean
        Return Extract(ExtractPath, False)
    End Function

    Public Function Extract(ByVal overwrite As Boolean) As Boolean
        Return Extract(_ExtractPath, overwrite)
    End Function

    'Extract - extract all files to the Output directory
    Public Function Extract(ByVal ExtractPath As String, ByVal overwrite As Boolean) As Boolean
        Dim bCancel As Boolean
        Dim iIndex As Integer
        Dim iCount As Integer
        Dim bCreate As Boolean

        _ZipFile.Open(_ZipFileName)
        iCount = _ZipFile.Entries.Count

        Dim baseFolder As String
        ' baseFolder is the full path used to keep entries inside the target folder.
        If ExtractPath Is Nothing OrElse ExtractPath.Length = 0 Then
            baseFolder = Directory.GetCurrentDirectory()
        Else
            baseFolder = IO.Path.GetFullPath(ExtractPath)
        End If

        For Each ent As C1ZipEntry In _ZipFile.Entries
            'Raise our own event for each entry
            RaiseEvent ExtractProgress(ent.FileName, iIndex, iCount, bCancel)
            If bCancel Then Exit For

            '---create the file on disk here---
            '1. get complete path name, converting "/" into "\" to work with files on DOS
            '    file systems
            Dim filepath As String = IO.Path.Combine(ExtractPath, ent.FileName)
            ' Zip entry names use forward slashes, which are turned into Windows separators.
            filepath = filepath.Replace("/", "\")

            '   entries whose path resolves outside the extract folder are skipped
            If IsUnderFolder(IO.Path.GetFullPath(filepath), baseFolder) Then
                '---directories---
                If (ent.Attributes = FileAttributes.Directory) Then
                    ' Only entries whose attributes equal Directory exactly are treated as
                    ' folders.
                    Directory.CreateDirectory(filepath)

                    '---files---
                Else
                    'Check if the file exists before extracting
                    If Not File.Exists(filepath) Then
                        bCreate = True
                    End If

                    'Overwite if file exists and overwrite is True
                    If File.Exists(filepath) And overwrite Then
                        bCreate = True
                    End If

                    'Create file
                    If bCreate Then
                        'the folder may not have been created if the zipfile doesn't contain
                        '   stored entries for the folders, check if folder exists, else, create
                        '   the required folders
                        Directory.CreateDirectory(IO.Path.GetDirectoryName(filepath))
                        ' Entries are extracted by index, so iIndex must track the enumeration
                        ' position. That is why it is incremented for skipped entries too.
                        _ZipFile.Entries.Extract(iIndex, filepath)
                    End If

                    'Reset bCreate flag
                    bCreate = False
                    'end else (file handling)
                End If
            End If

            'update index
            iIndex += 1
        Next

        _ZipFile.Close()
        ' Returns False only when extraction stopped on bCancel.
        Return Not bCancel
    End Function

    ''' <summary>
    ''' Case-insensitive prefix test against baseFolder plus a trailing separator. With base C:\Out,
    ''' the path C:\Out\a passes and C:\Output\a fails.
    ''' </summary>
    Private Shared Function IsUnderFolder(ByVal fullPath As String, ByVal baseFolder As String) As Boolean
        Dim sep As String = IO.Path.DirectorySeparatorChar.ToString()
        Dim root As String = baseFolder
        If Not root.EndsWith(sep) Then
            root = root & sep
        End If
        Dim target As String = fullPath
        ' The base folder itself, one character shorter than root, gets the separator so it
        ' matches.
        If Not target.EndsWith(sep) AndAlso target.Length + 1 = root.Length Then
            target = target & sep
        End If
        If target.Length < root.Length Then
            Return False
        End If
        Return String.Compare(target, 0, root, 0, root.Length, True) = 0
    End Function

    ''' <summary>
    ''' e.Cancel is a property passed ByRef, so VB copies a handler's change back into it.
    ''' </summary>
    Private Sub _ZipFile_Progress(ByVal sender As Object, ByVal e As C1.C1Zip.ZipProgressEventArgs) Handles _ZipFile.Progress
        ' NOTE: C1ZipFile.Progress event is triggered during an Entry.Extract(stream) operation.
        'no need to check for RaiseEvent EntryProgress is Nothing
        RaiseEvent EntryProgress(e.FileName, e.FileLength, e.Position, e.Cancel)
    End Sub
End Class
