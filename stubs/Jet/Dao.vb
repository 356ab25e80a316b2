' Stand-in for the DAO 3.6 objects (COM library "dao") the update steps use to set table permissions:
' DBEngine.SystemDB and CreateWorkspace, Workspace.OpenDatabase/Close, Database.Containers/Close,
' Container.Documents, Document.UserName/Permissions. Permissions are kept per table and account in the
' database itself (table MSysPermissions of the SQLite file).
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports Mono.Data.Sqlite

Namespace Global.dao

    Friend Class DBEngine
        Public Property SystemDB As String = ""

        ''' <summary>
        ''' Password and UseType are ignored and no account is checked, unlike DAO, which refuses an
        ''' unknown account or a wrong password.
        ''' </summary>
        Public Function CreateWorkspace(Name As String, UserName As String, Password As String, Optional UseType As Object = Nothing) As Workspace
            ' Jet needs the workgroup information file to log an account on.
            If SystemDB <> "" AndAlso Not IO.File.Exists(JetSql.ResolvePath(SystemDB)) Then
                Throw New COMException("Cannot start your application. The workgroup information file is missing or opened exclusively by another user.", JetSql.E_FAIL)
            End If
            Return New Workspace(Name, UserName)
        End Function
    End Class

    Friend Class Workspace
        Private ReadOnly _databases As New List(Of Database)

        Friend Sub New(name As String, userName As String)
            Me.Name = name
            Me.UserName = userName
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property UserName As String

        ''' <summary>
        ''' Options, ReadOnly and Connect are ignored, so a read-only or exclusive open behaves like
        ''' any other, unlike DAO.
        ''' </summary>
        Public Function OpenDatabase(Name As String, Optional Options As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional Connect As Object = Nothing) As Database
            Dim db As New Database(Name, JetSql.OpenFile(Name))
            _databases.Add(db)
            Return db
        End Function

        Public Sub Close()
            For Each db As Database In _databases
                db.Close()
            Next
            _databases.Clear()
        End Sub
    End Class

    Friend Class Database
        Private _connection As SqliteConnection

        Friend Sub New(name As String, connection As SqliteConnection)
            Me.Name = name
            _connection = connection
        End Sub

        Public ReadOnly Property Name As String

        Friend ReadOnly Property Connection As SqliteConnection
            Get
                If _connection Is Nothing Then Throw New COMException("Object invalid or no longer set.", JetSql.E_FAIL)
                Return _connection
            End Get
        End Property

        Public ReadOnly Property Containers As Containers
            Get
                Return New Containers(Me)
            End Get
        End Property

        Public Sub Close()
            If _connection IsNot Nothing Then _connection.Dispose()
            _connection = Nothing
        End Sub
    End Class

    Friend Class Containers
        Private Shared ReadOnly Names As String() = {"Databases", "Forms", "Modules", "Relationships", "Reports", "Scripts", "SysRel", "Tables"}
        Private ReadOnly _db As Database

        Friend Sub New(db As Database)
            _db = db
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Names.Length
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Container
            Get
                If TypeOf Index Is String Then
                    For Each n As String In Names
                        If String.Equals(n, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return New Container(_db, n)
                    Next
                ElseIf Index IsNot Nothing AndAlso IsNumeric(Index) AndAlso CInt(Index) >= 0 AndAlso CInt(Index) < Names.Length Then
                    Return New Container(_db, Names(CInt(Index)))
                End If
                Throw New COMException("Item not found in this collection.", JetSql.E_FAIL)
            End Get
        End Property
    End Class

    Friend Class Container
        Private ReadOnly _db As Database

        Friend Sub New(db As Database, name As String)
            _db = db
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Documents As Documents
            Get
                Return New Documents(_db, Name)
            End Get
        End Property
    End Class

    Friend Class Documents
        Private ReadOnly _db As Database
        Private ReadOnly _container As String

        Friend Sub New(db As Database, container As String)
            _db = db
            _container = container
        End Sub

        ''' <summary>
        ''' Only a name in the Tables container is found. A numeric index or any other container
        ''' throws, whereas DAO also takes index numbers and lists the documents of every container.
        ''' </summary>
        Default Public ReadOnly Property Item(Index As Object) As Document
            Get
                ' The Tables container holds the tables (and queries) of the database.
                If _container = "Tables" AndAlso TypeOf Index Is String Then
                    Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type IN ('table','view') AND name = @n COLLATE NOCASE", _db.Connection)
                        cmd.Parameters.Add(New SqliteParameter("@n", CStr(Index)))
                        Dim found As Object = cmd.ExecuteScalar()
                        If found IsNot Nothing AndAlso Not TypeOf found Is DBNull Then Return New Document(_db, _container, CStr(found))
                    End Using
                End If
                Throw New COMException("Item not found in this collection.", JetSql.E_FAIL)
            End Get
        End Property
    End Class

    Friend Class Document
        Private ReadOnly _db As Database

        Friend Sub New(db As Database, container As String, name As String)
            _db = db
            Me.Container = container
            Me.Name = name
        End Sub

        Public ReadOnly Property Container As String
        Public ReadOnly Property Name As String

        ''' <summary>The account (user or group) that Permissions reads and sets.</summary>
        Public Property UserName As String = "admin"

        ''' <summary>
        ''' Any account name is read and stored without DAO's checks that the account exists and
        ''' that the caller may administer the object.
        ''' </summary>
        Public Property Permissions As Integer
            Get
                EnsureTable()
                Using cmd As New SqliteCommand("SELECT Permissions FROM MSysPermissions WHERE ContainerName = @c AND ObjectName = @o COLLATE NOCASE AND UserName = @u COLLATE NOCASE", _db.Connection)
                    AddKey(cmd)
                    Dim v As Object = cmd.ExecuteScalar()
                    Return If(v Is Nothing OrElse TypeOf v Is DBNull, 0, Convert.ToInt32(v))
                End Using
            End Get
            Set(value As Integer)
                EnsureTable()
                Using cmd As New SqliteCommand("INSERT OR REPLACE INTO MSysPermissions (ContainerName, ObjectName, UserName, Permissions) VALUES (@c, @o, @u, @p)", _db.Connection)
                    AddKey(cmd)
                    cmd.Parameters.Add(New SqliteParameter("@p", CLng(value)))
                    cmd.ExecuteNonQuery()
                End Using
            End Set
        End Property

        Private Sub AddKey(cmd As SqliteCommand)
            cmd.Parameters.Add(New SqliteParameter("@c", Container))
            cmd.Parameters.Add(New SqliteParameter("@o", Name))
            cmd.Parameters.Add(New SqliteParameter("@u", UserName))
        End Sub

        Private Sub EnsureTable()
            Using cmd As New SqliteCommand("CREATE TABLE IF NOT EXISTS MSysPermissions (ContainerName TEXT(64) NOT NULL COLLATE NOCASE, ObjectName TEXT(64) NOT NULL COLLATE NOCASE, " &
                                           "UserName TEXT(64) NOT NULL COLLATE NOCASE, Permissions LONG NOT NULL, PRIMARY KEY (ContainerName, ObjectName, UserName))", _db.Connection)
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class

End Namespace
