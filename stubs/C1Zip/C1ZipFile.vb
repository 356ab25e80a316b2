' Stand-in for ComponentOne C1Zip (C1.C1Zip): the members BRIROTECZip calls, over System.IO.Compression.

Namespace C1.C1Zip

    Public Class ZipProgressEventArgs
        Inherits EventArgs

        Public Sub New(fileName As String, fileLength As Long, position As Long)
            Me.FileName = fileName
            Me.FileLength = fileLength
            Me.Position = position
        End Sub

        Public ReadOnly Property FileName As String
        Public ReadOnly Property FileLength As Long
        Public ReadOnly Property Position As Long
        Public Property Cancel As Boolean
    End Class

    Public Delegate Sub ZipProgressEventHandler(sender As Object, e As ZipProgressEventArgs)

    Public Class C1ZipEntry
        Friend Sub New(entry As IO.Compression.ZipArchiveEntry)
            Me.Entry = entry
        End Sub

        Friend ReadOnly Property Entry As IO.Compression.ZipArchiveEntry

        ' "/"-separated name inside the archive; folders end with "/".
        Public ReadOnly Property FileName As String
            Get
                Return Entry.FullName
            End Get
        End Property

        Public ReadOnly Property Attributes As IO.FileAttributes
            Get
                ' Here the attributes come only from a trailing "/" on the name: Directory for a
                ' folder entry and Archive for every other entry, whatever the archive stored.
                ' C1Zip reports each entry's stored attributes.
                Return If(Entry.FullName.EndsWith("/"), IO.FileAttributes.Directory, IO.FileAttributes.Archive)
            End Get
        End Property
    End Class

    Public Class C1ZipEntryCollection
        Implements IEnumerable

        Private ReadOnly _Owner As C1ZipFile
        Private ReadOnly _Entries As New List(Of C1ZipEntry)

        Friend Sub New(owner As C1ZipFile, archive As IO.Compression.ZipArchive)
            _Owner = owner
            If archive IsNot Nothing Then
                For Each e As IO.Compression.ZipArchiveEntry In archive.Entries
                    _Entries.Add(New C1ZipEntry(e))
                Next
            End If
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _Entries.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As C1ZipEntry
            Get
                Return _Entries(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Entries.GetEnumerator()
        End Function

        ' Writes entry number index to destFile, raising the owner's Progress as the bytes go; a handler
        ' that sets Cancel stops the copy.
        Public Sub Extract(index As Integer, destFile As String)
            Dim entry As IO.Compression.ZipArchiveEntry = _Entries(index).Entry
            Dim buffer(81919) As Byte
            Dim position As Long = 0
            Using source As IO.Stream = entry.Open(), target As New IO.FileStream(destFile, IO.FileMode.Create, IO.FileAccess.Write)
                Do
                    Dim n As Integer = source.Read(buffer, 0, buffer.Length)
                    If n <= 0 Then Exit Do
                    target.Write(buffer, 0, n)
                    position += n
                    Dim e As New ZipProgressEventArgs(entry.FullName, entry.Length, position)
                    _Owner.OnProgress(e)
                    If e.Cancel Then Exit Do
                Loop
            End Using
        End Sub
    End Class

    Public Class C1ZipFile
        Private _Archive As IO.Compression.ZipArchive
        Private _Entries As New C1ZipEntryCollection(Me, Nothing)

        Public Event Progress As ZipProgressEventHandler

        Public Sub Open(fileName As String)
            Close()
            ' The archive is opened read-only, so this stub can only list and extract entries. A
            ' C1ZipFile opened with Open in C1Zip can also take new entries.
            _Archive = IO.Compression.ZipFile.OpenRead(fileName)
            _Entries = New C1ZipEntryCollection(Me, _Archive)
        End Sub

        Public Sub Close()
            If _Archive IsNot Nothing Then _Archive.Dispose()
            _Archive = Nothing
            _Entries = New C1ZipEntryCollection(Me, Nothing)
        End Sub

        Public ReadOnly Property Entries As C1ZipEntryCollection
            Get
                Return _Entries
            End Get
        End Property

        Friend Sub OnProgress(e As ZipProgressEventArgs)
            RaiseEvent Progress(Me, e)
        End Sub
    End Class

End Namespace
