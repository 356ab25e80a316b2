' Copies a resource embedded in the running assembly to a file on disk. It reads the whole
' manifest stream into memory, then writes the bytes read, replacing any existing file.
Imports System.IO

Public Class BRIROTECResources
    Public Shared Function SaveEmbeddedResource(ByVal UseNameSpace As String, _
        ByVal ResourceName As String, _
        ByVal SaveAs As String) As Boolean

        'FunctionName: SaveEmbeddedResource
        'Description: Saves an embedded resource from the binary file
        Dim ByteCount As Integer
        Dim FileStream As System.IO.FileStream
        Dim BytesToRead As Integer

        Dim Reader As Stream

        Try
            Reader = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(ResourceName)
            BytesToRead = CInt(Reader.Length)
            ' A VB array bound is the upper index, so this allocates Length + 1 bytes.
            Dim Buffer(CInt(Reader.Length)) As Byte
            Dim BytesRead As Integer
            ByteCount = 0
            ' The loop runs while BytesToRead is zero or more and stops when Read returns 0. For
            ' 10 bytes it reads 10, then a zero-length read ends it.
            While ((BytesToRead + 1) > 0)
                BytesRead = Reader.Read(Buffer, ByteCount, BytesToRead)
                If (BytesRead = 0) Then
                    Exit While
                End If
                ByteCount = ByteCount + BytesRead
                BytesToRead = BytesToRead - BytesRead
            End While
            '-- write to disk
            FileStream = New System.IO.FileStream(SaveAs, FileMode.Create)
            FileStream.Write(Buffer, 0, ByteCount)
        Catch ex As SystemException
            Throw ex
        Finally
            If Not Reader Is Nothing Then
                Reader.Close()
            End If
            If Not FileStream Is Nothing Then
                FileStream.Close()
            End If
        End Try
        ' True is reached only after a successful write; failures are rethrown.
        Return True
    End Function
End Class
