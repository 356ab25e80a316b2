''' <summary>
''' Provides shared helpers for the updaters: the application folder, the OLE DB connection string
''' and a version comparison. ConnectionString builds a Jet 4.0 string that opens the backend file
''' through a workgroup system database under a fixed account, and it inserts both paths exactly as
''' given.
''' </summary>
Public Module App
    Public ReadOnly Property Path() As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory
        End Get
    End Property

    Public Function ConnectionString(ByVal SystemDB As String, ByVal BackendDB As String) As String

        Dim builder As New System.Text.StringBuilder

        builder.Append("Provider=Microsoft.Jet.OLEDB.4.0;")
        builder.Append("Data Source=" & BackendDB & ";")
        builder.Append("Mode=ReadWrite|Share Deny None;")
        builder.Append("Persist Security Info=False;")
        builder.Append("Jet OLEDB:Database Password=;")
        builder.Append("Jet OLEDB:System database=" & SystemDB & ";")
        builder.Append("User ID=SysAdmin;")
        builder.Append("Password=YOUR_PASSWORD;")
        builder.Append("Jet OLEDB:Engine Type=5")
        Return builder.ToString()

    End Function ' Connection String

    Friend Const CurrentVersion As String = "3.50"

    ''' <summary>
    ''' Packs a version such as "3.25" into the integer 325, using its first character and the two
    ''' characters after the separator. So "3.25" against "3.50" compares 325 &lt; 350 and returns
    ''' True. A string shorter than four characters throws.
    ''' </summary>
    Public Function IsBelowVersion(ByVal CurrentVersion As String, ByVal ReleasedVersion As String) As Boolean

        Dim CurVer As Integer
        Dim Rel_Version As Integer

        Dim VerPart_Pre As String
        Dim VerPart_Post As String

        VerPart_Pre = CurrentVersion.Substring(0, 1)
        VerPart_Post = CurrentVersion.Substring(2, 2)
        CurVer = CInt(VerPart_Pre & VerPart_Post)

        VerPart_Pre = ReleasedVersion.Substring(0, 1)
        VerPart_Post = ReleasedVersion.Substring(2, 2)
        Rel_Version = CInt(VerPart_Pre & VerPart_Post)

        Return (CurVer < Rel_Version)

    End Function
End Module
