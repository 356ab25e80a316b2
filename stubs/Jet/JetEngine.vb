' Stand-in for the Jet Replication Objects engine (COM ProgId "JRO.JetEngine"): CompactDatabase writes a
' compacted copy of the source database (a SQLite file) to the destination's Data Source, as JRO does.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace Global.JRO

    <ProgId("JRO.JetEngine"), ComVisible(True)>
    Friend Class JetEngine

        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim source As New OleDbConnection(SourceConnection)
            Dim target As String = New OleDbConnection(Destconnection).DataSource
            If target = "" Then Throw New COMException("No destination database was given.", JetSql.E_FAIL)
            Dim path As String = JetSql.ResolvePath(target)
            If File.Exists(path) Then Throw New COMException("Database already exists.", JetSql.E_FAIL)
            Dim folder As String = IO.Path.GetDirectoryName(path)
            If folder <> "" AndAlso Not Directory.Exists(folder) Then Throw New COMException("'" & target & "' is not a valid path.", JetSql.E_FAIL)
            source.Open()
            Try
                Using cmd As New SqliteCommand("VACUUM INTO @f", source.Sqlite)
                    cmd.Parameters.Add(New SqliteParameter("@f", path))
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Throw JetSql.MapError(ex)
            Finally
                source.Close()
            End Try
        End Sub
    End Class

End Namespace
