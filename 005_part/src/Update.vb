' Backs up a database backend file, then runs one version-specific updater chosen by a version
' string, and reports the outcome as a Boolean plus a failure message. Execute checks for a lock
' file, reads the current version through a Database object to name the backup, copies the file
' into a Backups folder, and only then picks and runs an updater. Each updater is held in a
' WithEvents field, so its events reach oUpdateProgress, which re-raises them as this class's
' UpdateProgress. UpdateStart and UpdateComplete bracket every Execute call, whatever the result.
Imports System.IO
Imports System.Data.OleDb

Public Class Update
    ''' <summary>
    ''' Backend file path: its directory locates both the lock file and the Backups folder, and the
    ''' same path is handed to whichever updater runs.
    ''' </summary>
    Private _BackendDB As String
    ''' <summary>
    ''' Passed only to the updaters; the Database object that reads the version gets a different
    ''' system file, built from the registry path.
    ''' </summary>
    Private _SystemDB As String
    ''' <summary>
    ''' Written only on failure paths and never cleared by Execute, so after a successful run it
    ''' still holds the text of the last failure; read it only when Execute has returned False.
    ''' </summary>
    Private _FailedMessage As String
    ''' <summary>
    ''' UpdateStart is raised first inside Execute's Try block, and UpdateComplete is raised in its
    ''' Finally block, so listeners always get a matched pair per call.
    ''' </summary>
    Public Event UpdateComplete()
    Public Event UpdateProgress(ByVal StatusText As String)
    Public Event UpdateStart()

    Public Event VisibleChange(ByVal Value As Boolean)

    ''' <summary>
    ''' Each field is assigned only inside its own Select Case branch, so one Execute call creates
    ''' at most one of them; WithEvents is what connects its events to oUpdateProgress.
    ''' </summary>
    WithEvents oUpdate27x As Update27x
    WithEvents oUpdate275 As Update275
    WithEvents oUpdate276 As Update276
    WithEvents oUpdate277 As Update277
    WithEvents oUpdate300 As Update300
    WithEvents oUpdate310 As Update310
    WithEvents oUpdate311 As Update311
    WithEvents oUpdate312 As Update312
    WithEvents oUpdate313 As Update313
    WithEvents oUpdate314 As Update314
    WithEvents oUpdate315 As Update315
    WithEvents oUpdate320 As Update320
    WithEvents oUpdate321 As Update321
    WithEvents oUpdate322 As Update322
    WithEvents oUpdate360 As Update360
    WithEvents oUpdate323 As Update323
    WithEvents oUpdate324 As Update324
    WithEvents oUpdate350 As Update350
    WithEvents oUpdate325 As Update325

    ''' <summary>
    ''' Only stores the two paths; nothing is checked or opened until Execute runs.
    ''' </summary>
    Public Sub New(ByVal BackendDatabaseFile As String, ByVal SystemDatabaseFile As String)
        _BackendDB = BackendDatabaseFile
        _SystemDB = SystemDatabaseFile
    End Sub

    ''' <summary>
    ''' Meaningful only after Execute returns False; it is not reset between calls.
    ''' </summary>
    Public ReadOnly Property FailedMessage() As String
        Get
            Return _FailedMessage
        End Get
    End Property

    ''' <summary>
    ''' Can be changed between calls; Execute reads the field at call time to build the lock, backup
    ''' and updater paths.
    ''' </summary>
    Public Property BackendDB() As String
        Get
            Return _BackendDB
        End Get
        Set(ByVal Value As String)
            _BackendDB = Value
        End Set
    End Property

    Public Property SystemDB() As String
        Get
            Return _SystemDB
        End Get
        Set(ByVal Value As String)
            _SystemDB = Value
        End Set
    End Property

    ''' <summary>
    ''' Shortcut that runs the "350" branch with forceUpdate left False.
    ''' </summary>
    Public Function Execute() As Boolean
        Return Execute("350")
    End Function

    ''' <summary>
    ''' Returns True only when the chosen updater's own Execute returns True. A version string that
    ''' matches no Case leaves the Select with no Return, so the function returns the default False,
    ''' leaves _FailedMessage untouched, and the backup copy has already been made.
    ''' </summary>
    Public Function Execute(ByVal version As String, Optional ByVal forceUpdate As Boolean = False) As Boolean

        ' The path is built by plain concatenation with a backslash; if _BackendDB has no
        ' directory part, GetDirectoryName gives an empty string and the path becomes
        ' "\Backend.ldb" on the current drive.
        Dim frontendFile As String = System.IO.Path.GetDirectoryName(_BackendDB) & "\Backend.ldb"
        ' Only a prefix here; the version and timestamp are appended once the version has been
        ' read.
        Dim backupFile As String = System.IO.Path.GetDirectoryName(_BackendDB) & "\Backups\Backend_"

        Try
            ' Raised inside Try, so even the early return below still reaches the Finally block
            ' that raises UpdateComplete.
            RaiseEvent UpdateStart()

            ' If the lock file is present the run stops before any version read, backup or change
            ' to the backend.
            If System.IO.File.Exists(frontendFile) Then
                _FailedMessage = "The database file is currently in use."
                Return False
            End If

            ' This object is used only to read DatabaseVersion for the backup name. Its system
            ' file comes from the registry's FrontendPath plus a fixed file name, not from
            ' _SystemDB.
            Dim database As New Database
            database.BackendDB = _BackendDB
            database.SystemDB = IO.Path.Combine(BRIROTECRegistry.FrontendPath, "Project Tracker Pro.mdw")

            ' Example: DatabaseVersion 325 copied at 02:05:09 gives
            ' Backups\Backend_325_MMddyy-020509.mdb, with the month, day and year digits filled
            ' in. HH is a 24-hour clock, so runs twelve hours apart get different names.
            backupFile = backupFile & database.DatabaseVersion & "_" & Now.ToString("MMddyy-HHmmss") & ".mdb"

            database = Nothing

            ' File.Copy here does not overwrite. A backup of the same name from a run in the same
            ' second, or a missing Backups folder, throws; Catch turns that into False with the
            ' exception text, and no updater runs.
            System.IO.File.Copy(_BackendDB, backupFile)

            ' The comparison is on exact strings, and each Case accepts a compact and a dotted
            ' form: "325" and "3.25" both reach Update325, but "3.5" matches nothing.
            Select Case version
                Case "27x", "2.7x"
                    oUpdate27x = New Update27x
                    oUpdate27x.BackendDB = _BackendDB
                    oUpdate27x.SystemDB = _SystemDB
                    ' Unlike every other branch, this one always passes True and ignores the
                    ' forceUpdate argument.
                    If Not oUpdate27x.Execute(True) Then
                        _FailedMessage = oUpdate27x.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                ' Same pattern from here on: create the updater, give it both paths, run it with
                ' the caller's forceUpdate, and copy its FailedMessage on failure.
                Case "275", "2.75"
                    oUpdate275 = New Update275
                    oUpdate275.BackendDB = _BackendDB
                    oUpdate275.SystemDB = _SystemDB
                    If Not oUpdate275.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate275.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "276", "2.76"
                    oUpdate276 = New Update276
                    oUpdate276.BackendDB = _BackendDB
                    oUpdate276.SystemDB = _SystemDB
                    If Not oUpdate276.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate276.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "277", "2.77"
                    oUpdate277 = New Update277
                    oUpdate277.BackendDB = _BackendDB
                    oUpdate277.SystemDB = _SystemDB
                    If Not oUpdate277.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate277.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "300", "3.00"
                    oUpdate300 = New Update300
                    oUpdate300.BackendDB = _BackendDB
                    oUpdate300.SystemDB = _SystemDB
                    If Not oUpdate300.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate300.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "310", "3.10"
                    oUpdate310 = New Update310
                    oUpdate310.BackendDB = _BackendDB
                    oUpdate310.SystemDB = _SystemDB
                    If Not oUpdate310.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate310.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "311", "3.11"
                    oUpdate311 = New Update311
                    oUpdate311.BackendDB = _BackendDB
                    oUpdate311.SystemDB = _SystemDB
                    If Not oUpdate311.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate311.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "312", "3.12"
                    oUpdate312 = New Update312
                    oUpdate312.BackendDB = _BackendDB
                    oUpdate312.SystemDB = _SystemDB
                    If Not oUpdate312.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate312.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "313", "3.13"
                    oUpdate313 = New Update313
                    oUpdate313.BackendDB = _BackendDB
                    oUpdate313.SystemDB = _SystemDB
                    If Not oUpdate313.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate313.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "314", "3.14"
                    oUpdate314 = New Update314
                    oUpdate314.BackendDB = _BackendDB
                    oUpdate314.SystemDB = _SystemDB
                    If Not oUpdate314.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate314.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "315", "3.15"
                    oUpdate315 = New Update315
                    oUpdate315.BackendDB = _BackendDB
                    oUpdate315.SystemDB = _SystemDB
                    If Not oUpdate315.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate315.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "320", "3.20"
                    oUpdate320 = New Update320
                    oUpdate320.BackendDB = _BackendDB
                    oUpdate320.SystemDB = _SystemDB
                    If Not oUpdate320.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate320.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "321", "3.21"
                    oUpdate321 = New Update321
                    oUpdate321.BackendDB = _BackendDB
                    oUpdate321.SystemDB = _SystemDB
                    If Not oUpdate321.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate321.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "322", "3.22"
                    oUpdate322 = New Update322
                    oUpdate322.BackendDB = _BackendDB
                    oUpdate322.SystemDB = _SystemDB
                    If Not oUpdate322.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate322.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "323", "3.23"
                    oUpdate323 = New Update323
                    oUpdate323.BackendDB = _BackendDB
                    oUpdate323.SystemDB = _SystemDB
                    If Not oUpdate323.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate323.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "324", "3.24"
                    oUpdate324 = New Update324
                    oUpdate324.BackendDB = _BackendDB
                    oUpdate324.SystemDB = _SystemDB
                    If Not oUpdate324.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate324.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                Case "325", "3.25"
                    oUpdate325 = New Update325
                    oUpdate325.BackendDB = _BackendDB
                    oUpdate325.SystemDB = _SystemDB
                    If Not oUpdate325.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate325.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                ' This is the branch the parameterless Execute overload takes.
                Case "350", "3.50"
                    oUpdate350 = New Update350
                    oUpdate350.BackendDB = _BackendDB
                    oUpdate350.SystemDB = _SystemDB
                    If Not oUpdate350.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate350.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
                ' Case order is irrelevant to the result; each call still makes one backup and
                ' runs only the one updater whose Case matches.
                Case "360", "3.60"
                    oUpdate360 = New Update360
                    oUpdate360.BackendDB = _BackendDB
                    oUpdate360.SystemDB = _SystemDB
                    If Not oUpdate360.Execute(forceUpdate) Then
                        _FailedMessage = oUpdate360.FailedMessage
                        Return False
                    Else
                        Return True
                    End If
            End Select

        Catch ex As Exception
            ' Any exception from the version read, the copy or an updater is converted into a
            ' False result with its message; none reaches the caller.
            _FailedMessage = ex.Message
            Return False
        Finally
            ' Runs once per call on every exit: success, updater failure, lock file present,
            ' unmatched version or exception.
            RaiseEvent UpdateComplete()
        End Try

    End Function

    ''' <summary>
    ''' Funnels the listed updater events into one outlet, passing along the StatusText it receives.
    ''' The lists are not uniform: oUpdate321 has no UpdateStart entry and oUpdate360 has no
    ''' UpdateComplete entry, so those two events from those updaters are not forwarded.
    ''' </summary>
    Private Sub oUpdateProgress(ByVal StatusText As String) Handles oUpdate27x.UpdateComplete, oUpdate27x.UpdateProgress, oUpdate27x.UpdateStart, _
        oUpdate275.UpdateComplete, oUpdate275.UpdateProgress, oUpdate275.UpdateStart, _
        oUpdate276.UpdateComplete, oUpdate276.UpdateProgress, oUpdate276.UpdateStart, _
        oUpdate277.UpdateComplete, oUpdate277.UpdateProgress, oUpdate277.UpdateStart, _
        oUpdate300.UpdateComplete, oUpdate300.UpdateProgress, oUpdate300.UpdateStart, _
        oUpdate310.UpdateStart, oUpdate310.UpdateComplete, oUpdate310.UpdateProgress, oUpdate310.UpdateStart, _
        oUpdate311.UpdateComplete, oUpdate311.UpdateProgress, oUpdate311.UpdateStart, _
        oUpdate312.UpdateComplete, oUpdate312.UpdateProgress, oUpdate312.UpdateStart, _
        oUpdate313.UpdateComplete, oUpdate313.UpdateProgress, oUpdate313.UpdateStart, _
        oUpdate314.UpdateComplete, oUpdate314.UpdateProgress, oUpdate314.UpdateStart, _
        oUpdate315.UpdateComplete, oUpdate315.UpdateProgress, oUpdate315.UpdateStart, _
        oUpdate320.UpdateComplete, oUpdate320.UpdateProgress, oUpdate320.UpdateStart, _
        oUpdate321.UpdateComplete, oUpdate321.UpdateProgress, _
        oUpdate322.UpdateComplete, oUpdate322.UpdateProgress, oUpdate322.UpdateStart, _
        oUpdate323.UpdateComplete, oUpdate323.UpdateProgress, oUpdate323.UpdateStart, _
        oUpdate324.UpdateComplete, oUpdate324.UpdateProgress, oUpdate324.UpdateStart, _
        oUpdate325.UpdateComplete, oUpdate325.UpdateProgress, oUpdate325.UpdateStart, _
        oUpdate350.UpdateComplete, oUpdate350.UpdateComplete, oUpdate350.UpdateProgress, oUpdate350.UpdateStart, _
        oUpdate360.UpdateProgress, oUpdate360.UpdateStart
        ' Child start, progress and completion all arrive at listeners as UpdateProgress; only
        ' this class's own UpdateStart and UpdateComplete mark the start and end of the whole run.
        RaiseEvent UpdateProgress(StatusText)
    End Sub

End Class
