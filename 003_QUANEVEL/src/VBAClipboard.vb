Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

<Microsoft.VisualBasic.ComClass("8F163B04-CEDD-4c57-B1CD-8EC92D943F4C", "D194CD9E-4158-4e65-B6BE-DA4E399EA366", "7B33F6DD-7B85-42ad-96AC-9F65CD1E4802")> _
Partial Public Class VBAClipboard

    ''' <summary>
    ''' These must stay identical to the GUIDs in the ComClass attribute, and changing any of them
    ''' breaks COM clients registered against the old IDs.
    ''' </summary>
    Public Const ClassId As String = "8F163B04-CEDD-4c57-B1CD-8EC92D943F4C"
    Public Const InterfaceId As String = "D194CD9E-4158-4e65-B6BE-DA4E399EA366"
    Public Const EventsId As String = "7B33F6DD-7B85-42ad-96AC-9F65CD1E4802"

#Region "Private Variables"

    Private _ex As Exception

#End Region

#Region "Read-only Properties"

    ''' <summary>
    ''' Gets the last error message that happened in this COM component.
    ''' </summary>
    ReadOnly Property ErrorMessage() As String
        Get
            ' Returns Nothing until a call has failed, and _ex is never reset, so later successful
            ' calls still report the last failure.
            If _ex IsNot Nothing Then Return _ex.Message
        End Get
    End Property

    ''' <summary>
    ''' Gets the last error Stack trace that happened in this COM component.
    ''' </summary>
    ReadOnly Property ErrorTrace() As String
        Get
            If _ex IsNot Nothing Then Return _ex.StackTrace
        End Get
    End Property


#End Region

#Region "Methods"

    ''' <summary>
    ''' Clears the contents of the Windows clipboard.
    ''' </summary>
    Public Sub Clear()

        ' An empty DataObject replaces whatever the clipboard held, which is how the clipboard is
        ' emptied.
        Clipboard.SetDataObject(New DataObject())

    End Sub

    ''' <summary>
    ''' Copies an image file to the Windows clipboard.  If successful, True is returned, otherwise False.
    ''' </summary>
    Public Function CopyImageFileToClipboard(ByVal Filename As String) As Boolean

        Try

            ' The clipboard is emptied before the file check, so a missing file still leaves it
            ' empty.
            Me.Clear()
            If System.IO.File.Exists(Filename) = False Then _
                Throw New System.IO.IOException("The file: " & Filename & " was not found.")

            Using img As Image = Image.FromFile(Filename)
                Clipboard.SetDataObject(img, True)
            End Using

            Return True

        Catch ex As Exception
            ' The function then returns False, the default Boolean, and ErrorMessage explains why.
            _ex = ex
        End Try


    End Function


#End Region

End Class
