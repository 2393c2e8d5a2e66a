' Stand-in for Microsoft SQL Server (TDS endpoint over SQLite), not the real server.
' This file: command line, the list of databases (one SQLite file each in the data folder) and
' the database-level commands (attach, detach, backup, restore, shrink).
'   dotnet SqlServer.dll --port 14330 --data DIR --password PW --init NAME=script.sql ...
' --init creates database NAME from the T-SQL script (GO-separated batches) when its file does not
' exist yet; a script named *.txt lists scripts to run in order. A relative file path in such a
' script (BULK INSERT ... FROM '..\Import Data\x.csv') is taken from the script's folder.
' The data folder holds NAME.db per database; detached.txt names the files there that are
' detached, attached.txt lists databases attached from files elsewhere (NAME<TAB>path).

Public Module Server
    Public DataDir As String = "DATA"
    Public SaPassword As String = "backend"
    ReadOnly Dbs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Sessions As New List(Of TSqlSession)
    ReadOnly SystemDbs As String() = {"master", "model", "msdb", "tempdb"}

    Function Main(args As String()) As Integer
        Dim port = 14330, inits As New List(Of String)
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--data" : DataDir = args(i + 1)
                Case "--password" : SaPassword = args(i + 1)
                Case "--init" : inits.Add(args(i + 1))
            End Select
        Next
        DataDir = Path.GetFullPath(DataDir)
        Directory.CreateDirectory(DataDir)
        SyncLock Dbs
            For Each f In Directory.GetFiles(DataDir, "*.db")
                Dbs(Path.GetFileNameWithoutExtension(f)) = f
            Next
            For Each n In ReadList("detached.txt") : Dbs.Remove(n) : Next
            For Each l In ReadList("attached.txt")
                Dim p = l.Split(ControlChars.Tab)
                If p.Length = 2 Then Dbs(p(0)) = p(1)
            Next
            For Each s In SystemDbs : Dbs.Remove(s) : Next
        End SyncLock
        For Each init In inits
            Dim name = init.Substring(0, init.IndexOf("="c)), script = init.Substring(init.IndexOf("="c) + 1)
            Dim file = Path.Combine(DataDir, name & ".db")
            If FindDb(name) IsNot Nothing OrElse IO.File.Exists(file) Then Continue For
            Using c As New SqliteConnection("Data Source=" & file & ";Pooling=False") : c.Open() : End Using
            Register(name, file)
            Dim s As New TSqlSession With {.CurrentDb = name, .BaseDir = Path.GetDirectoryName(Path.GetFullPath(script))}
            ' a .txt script is a list of scripts (one file name a line, # comments), run in that order
            Dim text = IO.File.ReadAllText(script)
            If script.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) Then
                text = String.Join(vbLf & "GO" & vbLf, IO.File.ReadAllLines(script).Where(Function(l) l.Trim() <> "" AndAlso Not l.StartsWith("#")).
                    Select(Function(l) IO.File.ReadAllText(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(script)), l.Trim()))))
            End If
            For Each batch In Regex.Split(text, "^\s*GO\s*;?\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                For Each r In s.Execute(batch, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
                    If r.ErrorNumber <> 0 Then Console.Error.WriteLine("init " & name & ": " & r.Message & " in: " & Left(batch.Trim(), 200))
                Next
            Next
            s.CurrentDb = Nothing
        Next
        ' This stub listens only on the loopback address, on port 14330 unless --port says
        ' otherwise, with one background thread per client; SQL Server listens on its configured
        ' addresses and defaults to port 1433.
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Do
            Dim c = listener.AcceptTcpClient()
            c.NoDelay = True
            Dim t As New Threading.Thread(Sub() Call New TdsSession(c).Run()) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    Function ReadList(file As String) As String()
        Dim p = Path.Combine(DataDir, file)
        Return If(IO.File.Exists(p), IO.File.ReadAllLines(p).Where(Function(l) l.Trim() <> "").ToArray(), New String() {})
    End Function

    ' Writes detached.txt / attached.txt from the current list.
    Sub SaveLists()
        Dim detached = Directory.GetFiles(DataDir, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).
            Where(Function(n) Not SystemDbs.Contains(n, StringComparer.OrdinalIgnoreCase) AndAlso
                  Not (Dbs.ContainsKey(n) AndAlso SamePath(Dbs(n), Path.Combine(DataDir, n & ".db")))).ToArray()
        IO.File.WriteAllLines(Path.Combine(DataDir, "detached.txt"), detached)
        IO.File.WriteAllLines(Path.Combine(DataDir, "attached.txt"),
            Dbs.Where(Function(kv) Not SamePath(kv.Value, Path.Combine(DataDir, kv.Key & ".db"))).Select(Function(kv) kv.Key & ControlChars.Tab & kv.Value))
    End Sub

    Function SamePath(a As String, b As String) As Boolean
        Return String.Equals(Path.GetFullPath(a), Path.GetFullPath(b), StringComparison.Ordinal)
    End Function

    Sub Register(name As String, file As String)
        SyncLock Dbs
            Dbs(name) = Path.GetFullPath(file)
            SaveLists()
        End SyncLock
    End Sub

    ' The registered name as spelled when registered, or Nothing.
    Function FindDb(name As String) As String
        If name Is Nothing Then Return Nothing
        name = name.Trim().Trim("["c, "]"c)
        Dim sys = SystemDbs.FirstOrDefault(Function(s) s.Equals(name, StringComparison.OrdinalIgnoreCase))
        If sys IsNot Nothing Then Return sys
        SyncLock Dbs
            Return Dbs.Keys.FirstOrDefault(Function(k) k.Equals(name, StringComparison.OrdinalIgnoreCase))
        End SyncLock
    End Function

    Function DbFile(name As String) As String
        If SystemDbs.Contains(name, StringComparer.OrdinalIgnoreCase) Then Return Path.Combine(DataDir, name.ToLower() & ".sysdb")
        SyncLock Dbs
            Return Dbs(name)
        End SyncLock
    End Function

    Function AllDbs() As List(Of String)
        SyncLock Dbs
            Return SystemDbs.Concat(Dbs.Keys).OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToList()
        End SyncLock
    End Function

    ' A path as written by the client: Windows paths (C:\dir\file) become the file name in the data
    ' folder, relative paths are taken in the data folder (or in baseDir), Unix paths stay as they are.
    Function MapPath(p As String, Optional baseDir As String = Nothing) As String
        p = p.Trim()
        ' A Windows path keeps only its file name, so C:\Backup\x.bak becomes x.bak in the data
        ' folder; SQL Server uses the full path as given on its own machine.
        If Regex.IsMatch(p, "^[A-Za-z]:[\\/]") OrElse p.StartsWith("\\") Then Return Path.Combine(DataDir, p.Substring(p.LastIndexOfAny({"\"c, "/"c}) + 1))
        p = p.Replace("\", "/")
        Return If(p.StartsWith("/"), p, Path.Combine(If(baseDir, DataDir), p))
    End Function

    Function InUse(name As String, except As TSqlSession) As Boolean
        SyncLock Sessions
            Return Sessions.Any(Function(s) s IsNot except AndAlso name.Equals(s.CurrentDb, StringComparison.OrdinalIgnoreCase))
        End SyncLock
    End Function

    ' Attach (AttachDbFilename / CREATE DATABASE ... FOR ATTACH): Nothing when done, else the error.
    Function AttachFile(name As String, file As String) As String
        Dim p = MapPath(file)
        If Not IO.File.Exists(p) AndAlso IO.File.Exists(Path.ChangeExtension(p, ".db")) Then p = Path.ChangeExtension(p, ".db")
        Dim have = FindDb(name)
        If have IsNot Nothing Then
            ' Attaching a name that is already registered to the same file, or any system database
            ' name, returns success without doing anything; SQL Server's CREATE DATABASE ... FOR
            ' ATTACH fails with error 1801 when the name exists.
            If SystemDbs.Contains(have) OrElse SamePath(DbFile(have), p) Then Return Nothing
            Return "Database '" & name & "' already exists. Choose a different database name."
        End If
        If Not IO.File.Exists(p) Then Return "Unable to open the physical file """ & file & """. Operating system error 2: ""2(The system cannot find the file specified.)""."
        Register(name, p)
        Return Nothing
    End Function

    Function Detach(name As String, caller As TSqlSession) As TSqlResult
        Dim db = FindDb(name)
        If db Is Nothing Then Return TSqlResult.Fail(15010, "The database '" & name & "' does not exist. Supply a valid database name. To see available databases, use sys.databases.")
        If SystemDbs.Contains(db) Then Return TSqlResult.Fail(7940, "System databases master, model, msdb, and tempdb cannot be detached.")
        If InUse(db, caller) OrElse db.Equals(caller.CurrentDb, StringComparison.OrdinalIgnoreCase) Then
            Return TSqlResult.Fail(3703, "Cannot detach the database '" & db & "' because it is currently in use.")
        End If
        SqliteConnection.ClearAllPools()
        SyncLock Dbs
            Dbs.Remove(db)
            SaveLists()
        End SyncLock
        Return New TSqlResult With {.Count = -1}
    End Function

    Function CreateDb(name As String) As TSqlResult
        If FindDb(name) IsNot Nothing Then Return TSqlResult.Fail(1801, "Database '" & name & "' already exists. Choose a different database name.")
        Dim f = Path.Combine(DataDir, name & ".db")
        If IO.File.Exists(f) Then Return TSqlResult.Fail(5170, "Cannot create file '" & f & "' because it already exists. Change the file path or the file name, and retry the operation.")
        Using c As New SqliteConnection("Data Source=" & f) : c.Open() : End Using
        Register(name, f)
        Return New TSqlResult With {.Count = -1}
    End Function

    Function Backup(name As String, disk As String) As TSqlResult
        Dim db = FindDb(name)
        If db Is Nothing Then Return TSqlResult.Fail(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim target = MapPath(disk)
        Try
            ' An existing backup file is deleted and replaced, whereas SQL Server's BACKUP without
            ' INIT appends a new backup set to the existing media.
            If IO.File.Exists(target) Then IO.File.Delete(target)
            Using c As New SqliteConnection("Data Source=" & DbFile(db) & ";Pooling=False")
                c.Open()
                Using cmd = c.CreateCommand()
                    cmd.CommandText = "VACUUM INTO @f"
                    cmd.Parameters.AddWithValue("@f", target)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Every failure, whatever its cause, is reported as error 3201 with operating system
            ' error 3; SQL Server reports the actual operating system error.
            Return TSqlResult.Fail(3201, "Cannot open backup device '" & disk & "'. Operating system error 3(The system cannot find the path specified.).")
        End Try
        Return New TSqlResult With {.Count = -1}
    End Function

    ''' <summary>
    ''' This stub copies the file over the database without checking that other sessions are using
    ''' it or that the source is a backup; SQL Server needs exclusive access (error 3101 otherwise)
    ''' and reads the backup header first.
    ''' </summary>
    Function Restore(name As String, disk As String, caller As TSqlSession) As TSqlResult
        Dim source = MapPath(disk)
        If Not IO.File.Exists(source) Then Return TSqlResult.Fail(3201, "Cannot open backup device '" & disk & "'. Operating system error 2(The system cannot find the file specified.).")
        Dim db = FindDb(name)
        If db Is Nothing Then db = name : Register(name, Path.Combine(DataDir, name & ".db"))
        SqliteConnection.ClearAllPools()
        IO.File.Copy(source, DbFile(db), True)
        TSqlSession.Catalogs.Clear()
        Return New TSqlResult With {.Count = -1}
    End Function
End Module
