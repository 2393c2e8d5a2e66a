' Stand-in for Microsoft SQL Server (TDS endpoint over SQLite), not the real server.
' This file: runs the T-SQL the programs send on SQLite. A tokenizer splits a batch into statements,
' IF/ELSE/BEGIN/END are run here, database-level commands go to Server, and the rest is translated
' (TOP, ISNULL, + between strings, LEFT/RIGHT/LEN/CHARINDEX, DATEADD/DATEDIFF/CONVERT/CAST, dates,
' CREATE TABLE types, SELECT INTO, ALTER TABLE ADD, BULK INSERT ...) and run by Microsoft.Data.Sqlite.
' Dates are stored as text 'yyyy-MM-dd HH:mm:ss.fff'; text columns are declared COLLATE NOCASE.

Public Class TSqlColumn
    Public Name As String, Kind As String, Scale As Integer, Max As Boolean
End Class

Public Class TSqlResult
    Public Columns As List(Of TSqlColumn), Rows As List(Of Object())
    Public Count As Long = -1
    Public ErrorNumber As Integer, ErrorClass As Byte = 16, Message As String
    Public EnvDb As String, OldDb As String
    Shared Function Fail(n As Integer, msg As String) As TSqlResult
        Return New TSqlResult With {.ErrorNumber = n, .Message = msg}
    End Function
End Class

Public Class Tok
    Public Kind As Char ' I identifier/keyword, Q [quoted], S 'string', N number, P @param, O operator
    Public Text As String
    Sub New(k As Char, t As String)
        Kind = k : Text = t
    End Sub
    ReadOnly Property Up As String
        Get
            Return If(Kind = "I"c, Text.ToUpperInvariant(), "")
        End Get
    End Property
    Function IsName() As Boolean
        Return Kind = "I"c OrElse Kind = "Q"c
    End Function
    Function Sql() As String
        Select Case Kind
            Case "Q"c : Return "[" & Text & "]"
            Case "S"c : Return "'" & Text.Replace("'", "''") & "'"
            Case Else : Return Text
        End Select
    End Function
End Class

Public Class TSqlSession
    Public Shared ReadOnly Catalogs As New ConcurrentDictionary(Of String, Dictionary(Of String, String))(StringComparer.Ordinal)
    Dim _db As String
    Dim Prm As Dictionary(Of String, Object)
    ' The folder of the --init script this session runs, for its relative file paths; else Nothing.
    Public BaseDir As String
    Const DateFmt = "yyyy-MM-dd HH:mm:ss.fff"
    Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Property CurrentDb As String
        Get
            Return _db
        End Get
        Set(value As String)
            _db = value
            SyncLock Server.Sessions
                Server.Sessions.Remove(Me)
                If value IsNot Nothing Then Server.Sessions.Add(Me)
            End SyncLock
        End Set
    End Property

    ' ================= tokens and statements =================
    Shared Function Tokenize(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0
        While i < s.Length
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "-"c Then
                While i < s.Length AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, s.Length, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < s.Length AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder : i += 1
                While i < s.Length
                    If s(i) = "'"c Then
                        If i + 1 < s.Length AndAlso s(i + 1) = "'"c Then sb.Append("'"c) : i += 2 : Continue While
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                i += 1
                r.Add(New Tok("S"c, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                ' A ] inside a bracketed name ends the name here, so ]] is not read as one escaped
                ' ], as SQL Server reads it. Likewise "" inside a double-quoted name is not read
                ' as one quote.
                Dim e = s.IndexOf(close, i + 1)
                If e < 0 Then e = s.Length
                r.Add(New Tok("Q"c, s.Substring(i + 1, e - i - 1))) : i = e + 1
            ElseIf c = "@"c Then
                Dim j = i + 1
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse s(j) = "#"c) : j += 1 : End While
                r.Add(New Tok("P"c, s.Substring(i, j - i))) : i = j
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < s.Length AndAlso Char.IsDigit(s(i + 1))) Then
                Dim m = Regex.Match(s.Substring(i), "^(\d*\.?\d+|\d+\.)([eE][-+]?\d+)?")
                r.Add(New Tok("N"c, m.Value)) : i += m.Length
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim j = i + 1
                While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "#"c OrElse s(j) = "$"c) : j += 1 : End While
                r.Add(New Tok("I"c, s.Substring(i, j - i))) : i = j
            Else
                Dim two = If(i + 1 < s.Length, s.Substring(i, 2), "")
                If two = "<>" OrElse two = "!=" OrElse two = "<=" OrElse two = ">=" OrElse two = "||" OrElse two = "!<" OrElse two = "!>" Then
                    r.Add(New Tok("O"c, two)) : i += 2
                Else
                    r.Add(New Tok("O"c, c.ToString())) : i += 1
                End If
            End If
        End While
        Return r
    End Function

    Shared Function Up(t As List(Of Tok), i As Integer) As String
        Return If(i >= 0 AndAlso i < t.Count, t(i).Up, "")
    End Function
    Shared Function Txt(t As List(Of Tok), i As Integer) As String
        Return If(i >= 0 AndAlso i < t.Count, t(i).Text, "")
    End Function

    Shared ReadOnly Starters As New HashSet(Of String) From {"IF", "ELSE", "BEGIN", "END", "CREATE", "USE", "BACKUP", "RESTORE", "DBCC",
        "BULK", "EXEC", "EXECUTE", "DECLARE", "PRINT", "TRUNCATE", "RETURN", "COMMIT", "ROLLBACK", "GO", "WHILE",
        "SELECT", "INSERT", "UPDATE", "DELETE", "ALTER", "DROP", "SET"}

    Shared Function SplitStatements(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim res As New List(Of List(Of Tok)), cur As New List(Of Tok), depth = 0, caseDepth = 0
        Dim flush = Sub()
                        If cur.Count > 0 Then res.Add(cur) : cur = New List(Of Tok)
                    End Sub
        For i = 0 To t.Count - 1
            Dim k = t(i), u = k.Up
            If k.Kind = "O"c AndAlso k.Text = "(" Then depth += 1
            If k.Kind = "O"c AndAlso k.Text = ")" Then depth -= 1
            If depth = 0 AndAlso k.Kind = "O"c AndAlso k.Text = ";" Then flush() : Continue For
            Dim whole = cur.Count > 1 AndAlso (cur(0).Up = "CREATE" OrElse cur(0).Up = "ALTER") AndAlso
                        {"VIEW", "PROCEDURE", "PROC", "FUNCTION", "TRIGGER"}.Contains(cur(1).Up)
            If depth = 0 AndAlso Not whole AndAlso k.Kind = "I"c Then
                If u = "CASE" Then
                    caseDepth += 1
                ElseIf u = "END" AndAlso caseDepth > 0 Then
                    caseDepth -= 1 : cur.Add(k) : Continue For
                ElseIf caseDepth = 0 AndAlso cur.Count > 0 AndAlso Starters.Contains(u) Then
                    Dim first = cur(0).Up, prev = cur(cur.Count - 1).Up, nxt = Up(t, i + 1)
                    Dim starts = True
                    Select Case u
                        Case "SELECT"
                            starts = Not ((first = "INSERT" AndAlso Not cur.Any(Function(x) x.Up = "VALUES")) OrElse first = "CREATE" OrElse first = "WITH" OrElse
                                {"UNION", "ALL", "EXCEPT", "INTERSECT"}.Contains(prev))
                        Case "INSERT", "UPDATE", "DELETE" : starts = prev <> "ON" AndAlso prev <> "BULK"
                        Case "ALTER" : starts = nxt <> "COLUMN"
                        Case "DROP" : starts = nxt <> "COLUMN" AndAlso nxt <> "CONSTRAINT"
                        Case "SET" : starts = first <> "UPDATE" AndAlso first <> "ALTER"
                        Case "ROLLBACK" : starts = prev <> "WITH"
                    End Select
                    If starts Then flush()
                End If
            End If
            cur.Add(k)
            If depth = 0 AndAlso caseDepth = 0 AndAlso Not whole AndAlso cur.Count = 1 AndAlso
               (u = "ELSE" OrElse u = "END" OrElse (u = "BEGIN" AndAlso Not {"TRAN", "TRANSACTION", "TRY", "CATCH"}.Contains(Up(t, i + 1)))) Then flush()
        Next
        flush()
        Return res
    End Function

    ' ================= execution =================
    Public Function Execute(text As String, params As Dictionary(Of String, Object)) As List(Of TSqlResult)
        Prm = params
        Dim res As New List(Of TSqlResult)
        Try
            Dim stmts = SplitStatements(Tokenize(text))
            Dim i = 0
            While i < stmts.Count : RunUnit(stmts, i, True, res) : End While
        Catch ex As Exception
            res.Add(TSqlResult.Fail(50000, ex.Message))
        End Try
        Return res
    End Function

    Sub RunUnit(st As List(Of List(Of Tok)), ByRef i As Integer, exec As Boolean, res As List(Of TSqlResult))
        Dim s = st(i)
        If s(0).Up = "IF" Then
            Dim cond = False
            If exec Then
                Try
                    cond = CLng(Scalar("SELECT CASE WHEN " & Tr(s.Skip(1).ToList()) & " THEN 1 ELSE 0 END")) = 1
                Catch ex As Exception
                    res.Add(MapError(ex, s)) : exec = False
                End Try
            End If
            i += 1
            If i < st.Count Then RunUnit(st, i, exec AndAlso cond, res)
            If i < st.Count AndAlso st(i).Count = 1 AndAlso st(i)(0).Up = "ELSE" Then
                i += 1
                If i < st.Count Then RunUnit(st, i, exec AndAlso Not cond, res)
            End If
        ElseIf s.Count = 1 AndAlso s(0).Up = "BEGIN" Then
            i += 1
            While i < st.Count AndAlso Not (st(i).Count = 1 AndAlso st(i)(0).Up = "END")
                RunUnit(st, i, exec, res)
            End While
            i += 1
        Else
            i += 1
            If exec Then
                Try
                    Dim r = RunStatement(s)
                    If r IsNot Nothing Then res.Add(r)
                Catch ex As Exception
                    res.Add(MapError(ex, s))
                End Try
            End If
        End If
    End Sub

    Function MapError(ex As Exception, s As List(Of Tok)) As TSqlResult
        Dim m = ex.Message
        If TypeOf ex Is SqliteException Then
            Dim mm = Regex.Match(m, "^SQLite Error \d+: '(.*)'\.?$", RegexOptions.Singleline)
            If mm.Success Then m = mm.Groups(1).Value
        End If
        Dim g = Regex.Match(m, "^no such (table|view|column): (?:\w+\.)?(.+)$")
        If g.Success Then
            If s(0).Up = "DROP" Then Return TSqlResult.Fail(3701, "Cannot drop the " & s(1).Text.ToLower() & " '" & g.Groups(2).Value & "', because it does not exist or you do not have permission.")
            If g.Groups(1).Value = "column" Then Return TSqlResult.Fail(207, "Invalid column name '" & g.Groups(2).Value & "'.")
            Return TSqlResult.Fail(208, "Invalid object name '" & g.Groups(2).Value & "'.")
        End If
        g = Regex.Match(m, "^(table|view) \[?(\w+)\]? already exists")
        If g.Success Then Return TSqlResult.Fail(2714, "There is already an object named '" & g.Groups(2).Value & "' in the database.")
        g = Regex.Match(m, "^UNIQUE constraint failed: (\w+)\.")
        ' Every SQLite UNIQUE failure is reported here as error 2627 with a PK_ name built from
        ' the table. SQL Server names the actual constraint, and gives 2601 when a unique index is
        ' violated.
        If g.Success Then Return TSqlResult.Fail(2627, "Violation of PRIMARY KEY constraint 'PK_" & g.Groups(1).Value & "'. Cannot insert duplicate key in object 'dbo." & g.Groups(1).Value & "'.")
        g = Regex.Match(m, "^NOT NULL constraint failed: (\w+)\.(\w+)")
        If g.Success Then Return TSqlResult.Fail(515, "Cannot insert the value NULL into column '" & g.Groups(2).Value & "', table '" & CurrentDb & ".dbo." & g.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        If Regex.IsMatch(m, "^table \w+ has \d+ columns but \d+ values were supplied") Then Return TSqlResult.Fail(213, "Column name or number of supplied values does not match table definition.")
        g = Regex.Match(m, "^duplicate column name: (\w+)")
        If g.Success Then Return TSqlResult.Fail(2705, "Column names in each table must be unique. Column name '" & g.Groups(1).Value & "' is specified more than once.")
        g = Regex.Match(m, "^no such function: (\w+)")
        If g.Success Then Return TSqlResult.Fail(195, "'" & g.Groups(1).Value & "' is not a recognized built-in function name.")
        g = Regex.Match(m, "^ambiguous column name: (?:\w+\.)?(\w+)")
        If g.Success Then Return TSqlResult.Fail(209, "Ambiguous column name '" & g.Groups(1).Value & "'.")
        g = Regex.Match(m, "^Must add values for the following parameters: (@\w+)")
        If g.Success Then Return TSqlResult.Fail(137, "Must declare the scalar variable """ & g.Groups(1).Value & """.")
        If m.StartsWith("near ") OrElse m.Contains("syntax error") Then Return TSqlResult.Fail(102, "Incorrect syntax: " & m)
        Return TSqlResult.Fail(50000, m)
    End Function

    Function Open(Optional db As String = Nothing, Optional pooled As Boolean = True) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & Server.DbFile(If(db, CurrentDb)) & If(pooled, "", ";Pooling=False"))
        c.Open()
        AddFunctions(c)
        Return c
    End Function

    Function Scalar(sql As String) As Object
        Return Fresh(Function(pooled)
                         Using c = Open(, pooled), cmd = c.CreateCommand()
                             cmd.CommandText = sql : Bind(cmd, sql)
                             Return cmd.ExecuteScalar()
                         End Using
                     End Function)
    End Function

    ' A pooled connection that missed another session's new table (its schema could not be
    ' re-read while that session was writing) says "no such table": ask once more on a new one.
    Shared Function Fresh(Of T)(work As Func(Of Boolean, T)) As T
        Try
            Return work(True)
        Catch ex As SqliteException When ex.Message.Contains("no such table")
            Return work(False)
        End Try
    End Function

    Sub Bind(cmd As SqliteCommand, sql As String)
        For Each m As Match In Regex.Matches(sql, "@\w+")
            If cmd.Parameters.Contains(m.Value) Then Continue For
            Dim v As Object = Nothing
            If Prm IsNot Nothing AndAlso Prm.TryGetValue(m.Value.Substring(1), v) Then cmd.Parameters.AddWithValue(m.Value, ToSqlite(v))
        Next
    End Sub

    Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DateFmt, Inv)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is TimeSpan Then Return CType(v, TimeSpan).ToString("hh\:mm\:ss")
        If TypeOf v Is String Then Return CanonDate(CStr(v))
        Return v
    End Function

    Function RunStatement(s As List(Of Tok)) As TSqlResult
        Dim f = s(0).Up, s1 = Up(s, 1)
        Select Case f
            Case "USE"
                Dim db = Server.FindDb(s(1).Text)
                If db Is Nothing Then Return TSqlResult.Fail(911, "Database '" & s(1).Text & "' does not exist. Make sure that the name is entered correctly.")
                Dim old = CurrentDb : CurrentDb = db
                Return New TSqlResult With {.EnvDb = db, .OldDb = If(old, "")}
            ' These do nothing in this stub. PRINT sends no message, DECLARE and SET give no
            ' variable a value, ROLLBACK undoes no change, and RETURN does not stop the statements
            ' after it. SQL Server performs each of these.
            Case "SET", "PRINT", "COMMIT", "ROLLBACK", "BEGIN", "DECLARE", "GO", "RETURN", "END", "ELSE"
                Return Nothing
            Case "BACKUP"
                Return Server.Backup(s(2).Text, StrAfter(s, "DISK"))
            Case "RESTORE"
                If s1 <> "DATABASE" Then Return Nothing
                Return Server.Restore(s(2).Text, StrAfter(s, "DISK"), Me)
            Case "DBCC"
                If s1.StartsWith("SHRINK") Then
                    Dim db = If(s1 = "SHRINKDATABASE" AndAlso s.Count > 3 AndAlso s(3).IsName(), Server.FindDb(s(3).Text), Nothing)
                    Using c = Open(db), cmd = c.CreateCommand()
                        cmd.CommandText = "VACUUM" : cmd.ExecuteNonQuery()
                    End Using
                End If
                Return Nothing
            Case "EXEC", "EXECUTE"
                s = StripDbo(s)
                Dim names As New List(Of String), vals As New List(Of Object)
                Dim j = 2
                While j < s.Count
                    If s(j).Kind = "P"c AndAlso Txt(s, j + 1) = "=" Then names.Add(s(j).Text) : j += 2 Else names.Add("")
                    vals.Add(If(s(j).Kind = "P"c, Prm(s(j).Text.Substring(1)), If(s(j).Kind = "N"c, CObj(CDbl(s(j).Text)), s(j).Text)))
                    j += 2
                End While
                Dim r = CallProc(s(1).Text, names, vals)
                Return If(r.Count = 1, r(0), r.FirstOrDefault(Function(x) x.Columns IsNot Nothing))
            Case "BULK" : Return BulkInsert(s)
            Case "CREATE"
                If s1 = "DATABASE" Then
                    Dim fn = StrAfter(s, "FILENAME")
                    If s.Any(Function(x) x.Up = "ATTACH" OrElse x.Up = "ATTACH_REBUILD_LOG") AndAlso fn IsNot Nothing Then
                        Dim msg = Server.AttachFile(s(2).Text, fn)
                        Return If(msg Is Nothing, New TSqlResult, TSqlResult.Fail(5120, msg))
                    End If
                    Return Server.CreateDb(s(2).Text)
                End If
                If s1 = "TABLE" Then Return Ddl(CreateTable(s))
                If s1 = "VIEW" Then Return Ddl("CREATE VIEW " & Tr(s.Skip(2).ToList()))
                Return Ddl(Tr(CleanDdl(s)))
            Case "ALTER"
                ' ALTER DATABASE reports success here but changes nothing, whereas SQL Server
                ' applies the option.
                If s1 = "DATABASE" Then Return Nothing
                If s1 = "VIEW" Then
                    Dim name = StripDbo(s.Skip(2).ToList())(0).Sql()
                    Ddl("DROP VIEW IF EXISTS " & name)
                    Return Ddl("CREATE VIEW " & Tr(s.Skip(2).ToList()))
                End If
                If s1 = "TABLE" Then Return AlterTable(StripDbo(s))
            Case "DROP"
                If s1 = "DATABASE" Then Return DropDb(s(2).Text)
                Return Ddl(Tr(s))
            Case "TRUNCATE"
                ' TRUNCATE runs as a DELETE, so an AUTOINCREMENT column keeps counting on from its
                ' last value. SQL Server's TRUNCATE TABLE resets the identity to its seed.
                Return Ddl("DELETE FROM " & Tr(s.Skip(2).ToList()))
            Case "SELECT"
                Dim d = 0
                For j = 1 To s.Count - 1
                    If s(j).Text = "(" Then d += 1
                    If s(j).Text = ")" Then d -= 1
                    If d = 0 AndAlso s(j).Up = "INTO" Then Return SelectInto(s, j)
                Next
        End Select
        Return Run(Tr(s), f)
    End Function

    Shared Function StrAfter(s As List(Of Tok), kw As String) As String
        For j = 0 To s.Count - 1
            If s(j).Up = kw Then
                For k = j + 1 To s.Count - 1
                    If s(k).Kind = "S"c Then Return s(k).Text
                Next
            End If
        Next
        Return Nothing
    End Function

    Function DropDb(name As String) As TSqlResult
        Dim db = Server.FindDb(name)
        If db Is Nothing Then Return TSqlResult.Fail(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
        If Server.InUse(db, Me) OrElse db.Equals(CurrentDb, StringComparison.OrdinalIgnoreCase) Then Return TSqlResult.Fail(3702, "Cannot drop database """ & db & """ because it is currently in use.")
        Dim file = Server.DbFile(db)
        Dim r = Server.Detach(db, Me)
        If r.ErrorNumber = 0 Then IO.File.Delete(file) : Server.SaveLists()
        Return r
    End Function

    Function Ddl(sql As String) As TSqlResult
        Run(sql, "CREATE")
        Catalogs.Clear()
        Return New TSqlResult
    End Function

    Function Run(sql As String, first As String) As TSqlResult
        Return Fresh(Function(pooled)
                         Using c = Open(, pooled), cmd = c.CreateCommand()
                             cmd.CommandText = sql : Bind(cmd, sql)
                             Using r = cmd.ExecuteReader()
                                 If r.FieldCount = 0 Then
                                     Return New TSqlResult With {.Count = If({"INSERT", "UPDATE", "DELETE", "MERGE"}.Contains(first), CLng(r.RecordsAffected), -1)}
                                 End If
                                 Return ReadResult(r)
                             End Using
                         End Using
                     End Function)
    End Function

    Function CallProc(proc As String, names As List(Of String), values As List(Of Object)) As List(Of TSqlResult)
        Dim arg = Function(n As String, pos As Integer) As Object
                      Dim k = names.FindIndex(Function(x) x.Equals(n, StringComparison.OrdinalIgnoreCase))
                      If k < 0 AndAlso pos < names.Count AndAlso names(pos) = "" Then k = pos
                      Return If(k < 0, Nothing, values(k))
                  End Function
        Dim res As New List(Of TSqlResult)
        Try
            Select Case proc.ToLowerInvariant()
                Case "sp_detach_db"
                    res.Add(Server.Detach(CStr(arg("@dbname", 0)), Me))
                Case "sp_attach_db", "sp_attach_single_file_db"
                    Dim msg = Server.AttachFile(CStr(arg("@dbname", 0)), CStr(arg("@filename1", 1)))
                    res.Add(If(msg Is Nothing, New TSqlResult, TSqlResult.Fail(5120, msg)))
                Case "sp_databases"
                    Dim r As New TSqlResult With {.Rows = New List(Of Object()), .Columns = New List(Of TSqlColumn) From {
                        New TSqlColumn With {.Name = "DATABASE_NAME", .Kind = "nvarchar"},
                        New TSqlColumn With {.Name = "DATABASE_SIZE", .Kind = "int"},
                        New TSqlColumn With {.Name = "REMARKS", .Kind = "nvarchar"}}}
                    For Each n In Server.AllDbs()
                        Dim f = Server.DbFile(n)
                        r.Rows.Add({n, If(IO.File.Exists(f), New FileInfo(f).Length \ 1024, 0), DBNull.Value})
                    Next
                    res.Add(r)
                ' Only the four procedures above are known, and any other name, user procedures
                ' included, gives error 2812. SQL Server would run the procedure.
                Case Else
                    res.Add(TSqlResult.Fail(2812, "Could not find stored procedure '" & proc & "'."))
            End Select
        Catch ex As Exception
            res.Add(TSqlResult.Fail(50000, ex.Message))
        End Try
        Return res
    End Function

    ' ================= result sets and types =================
    Function Catalog(Optional db As String = Nothing) As Dictionary(Of String, String)
        Dim file = Server.DbFile(If(db, CurrentDb))
        Dim cat As Dictionary(Of String, String) = Nothing
        If Catalogs.TryGetValue(file, cat) Then Return cat
        cat = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using c = Open(db), cmd = c.CreateCommand()
            cmd.CommandText = "SELECT m.name, p.name, p.type FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND p.type <> ''"
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim t = r.GetString(0), col = r.GetString(1), ty = r.GetString(2)
                    cat(t & "." & col) = ty
                    ' bare column name -> every type it has in some table, "type1|type2"
                    Dim had As String = Nothing
                    If Not cat.TryGetValue(col, had) Then cat(col) = ty Else If Not had.Split("|"c).Contains(ty) Then cat(col) = had & "|" & ty
                End While
            End Using
            ' a computed view column (expr AS Alias): the number and date types of the columns its
            ' expression names, so that an empty or whole-number result still reads as on SQL Server
            cmd.CommandText = "SELECT sql FROM sqlite_master WHERE type = 'view' ORDER BY rowid"
            Dim views As New List(Of String)
            Using r = cmd.ExecuteReader()
                While r.Read() : views.Add(r.GetString(0)) : End While
            End Using
            For Each v In views
                Dim t = Tokenize(v), sel = t.FindIndex(Function(x) x.Up = "SELECT"), d = 0, e = sel + 1
                While sel >= 0 AndAlso e < t.Count AndAlso Not (d = 0 AndAlso t(e).Up = "FROM")
                    If t(e).Text = "(" Then d += 1
                    If t(e).Text = ")" Then d -= 1
                    e += 1
                End While
                If sel < 0 Then Continue For
                For Each item In SplitCommas(t.Skip(sel + 1).Take(e - sel - 1).ToList())
                    Dim a = item.FindLastIndex(Function(x) x.Up = "AS")
                    If a < 1 OrElse a <> item.Count - 2 OrElse cat.ContainsKey(item(a + 1).Text) Then Continue For
                    ' CASE ... THEN 'text' ...: a text column, whatever its condition names
                    If item.Take(a).Where(Function(x, j) (x.Up = "THEN" OrElse x.Up = "ELSE") AndAlso j + 1 < a AndAlso item(j + 1).Kind = "S"c).Any() Then cat(item(a + 1).Text) = "nvarchar" : Continue For
                    Dim types = item.Take(a).Where(Function(x, j) x.IsName() AndAlso Txt(item, j + 1) <> "(" AndAlso Txt(item, j + 1) <> "." AndAlso cat.ContainsKey(x.Text)).
                        SelectMany(Function(x) cat(x.Text).Split("|"c)).Where(Function(ty) Not IsText(ty)).Distinct().ToList()
                    If types.Count > 0 Then cat(item(a + 1).Text) = String.Join("|", types)
                Next
            Next
        End Using
        Catalogs(file) = cat
        Return cat
    End Function

    Shared Function IsText(ty As String) As Boolean
        ty = ty.ToLowerInvariant()
        Return ty.Contains("char") OrElse ty.Contains("text") OrElse ty.StartsWith("sysname")
    End Function

    ' T-SQL declared type -> column kind (Nothing when not a T-SQL type).
    Shared Function MapDecl(decl As String) As TSqlColumn
        If String.IsNullOrEmpty(decl) Then Return Nothing
        Dim m = Regex.Match(Regex.Replace(decl.ToLowerInvariant(), "^\s*real_", ""), "^\s*(\w+)\s*(?:\(\s*(-?\d+|max)\s*(?:,\s*(\d+)\s*)?\))?")
        Dim n = m.Groups(1).Value, a = m.Groups(2).Value, b = m.Groups(3).Value
        Dim c As New TSqlColumn
        Select Case n
            Case "bigint", "smallint", "tinyint", "bit", "money", "float", "real", "datetime" : c.Kind = n
            Case "int", "integer" : c.Kind = "int"
            Case "smallmoney" : c.Kind = "money"
            Case "double" : c.Kind = "float"
            Case "smalldatetime", "date", "datetime2" : c.Kind = "datetime"
            Case "decimal", "numeric" : c.Kind = "decimal" : c.Scale = If(b = "", 0, CInt(b))
            Case "char", "nchar", "varchar", "nvarchar", "sysname", "uniqueidentifier" : c.Kind = "nvarchar" : c.Max = a = "max" OrElse a = "-1" OrElse (a <> "" AndAlso Val(a) > 4000)
            Case "text", "ntext", "xml" : c.Kind = "nvarchar" : c.Max = True
            Case "varbinary", "binary", "image", "timestamp", "rowversion" : c.Kind = "varbinary" : c.Max = n = "image" OrElse a = "max" OrElse a = "-1" OrElse Val(a) > 8000
            Case Else : Return Nothing
        End Select
        Return c
    End Function

    Function ReadResult(r As SqliteDataReader) As TSqlResult
        Dim n = r.FieldCount
        Dim res As New TSqlResult With {.Columns = New List(Of TSqlColumn), .Rows = New List(Of Object())}
        Dim decl(n - 1) As String
        For i = 0 To n - 1
            Try
                decl(i) = r.GetDataTypeName(i)
            Catch
            End Try
        Next
        If decl.Any(Function(d) d IsNot Nothing AndAlso Regex.IsMatch(d, "^(real_)?(decimal|numeric)$", RegexOptions.IgnoreCase)) Then
            ' The reader gives the declared type without its (precision,scale): take it from the table.
            Try
                Dim st = r.GetSchemaTable()
                Dim cat = Catalog()
                For i = 0 To n - 1
                    Dim bt = TryCast(st.Rows(i)("BaseTableName"), String), bc = TryCast(st.Rows(i)("BaseColumnName"), String), full As String = Nothing
                    If bt IsNot Nothing AndAlso bc IsNot Nothing AndAlso cat.TryGetValue(bt & "." & bc, full) Then decl(i) = full
                Next
            Catch
            End Try
        End If
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1 : row(i) = r.GetValue(i) : Next
            res.Rows.Add(row)
        End While
        For i = 0 To n - 1
            Dim name = r.GetName(i)
            Dim vals = res.Rows.Select(Function(x) x(i)).Where(Function(v) Not TypeOf v Is DBNull).ToList()
            Dim c As TSqlColumn = Nothing
            Dim d = decl(i)
            If d IsNot Nothing AndAlso Not {"INTEGER", "REAL", "TEXT", "BLOB", "NUMERIC", ""}.Contains(d) Then c = MapDecl(d)
            If c Is Nothing AndAlso d = "INTEGER" AndAlso vals.All(Function(v) TypeOf v Is Long) Then c = Infer(vals)
            If c Is Nothing Then
                ' An expression: the type of a column it names (SUM(Saldo), ISNULL(..) AS Pokok), or COUNT -> int.
                ' names outside quotes and not function names
                Dim ids = Regex.Matches(Regex.Replace(name, "'[^']*'", ""), "[A-Za-z_]\w*(?!\w*\s*\()").Cast(Of Match)().Select(Function(m) m.Value).ToList()
                Dim conv = Regex.Match(name, "^\s*(CONVERT|SQL_CAST)\s*\(.*?'([^']*)'", RegexOptions.IgnoreCase)
                If conv.Success AndAlso conv.Groups(1).Value.ToUpperInvariant() = "SQL_CAST" Then conv = Regex.Match(name, "^\s*(SQL_CAST)\s*\(.*'([^']*)'\s*\)\s*$", RegexOptions.IgnoreCase)
                If Regex.IsMatch(name, "^\s*COUNT\s*\(", RegexOptions.IgnoreCase) Then
                    c = MapDecl("int")
                ElseIf conv.Success Then
                    c = MapDecl(conv.Groups(2).Value)
                Else
                    Dim cat = Catalog()
                    For Each id In ids
                        Dim ty As String = Nothing
                        If Not cat.TryGetValue(id, ty) Then Continue For
                        ' the first of its types that the values fit, numbers before text
                        c = ty.Split("|"c).Select(Function(x) MapDecl(x)).Where(Function(x) x IsNot Nothing AndAlso Fits(x, vals, True)).
                            OrderBy(Function(x) Array.IndexOf({"decimal", "money", "float", "real", "datetime", "bigint", "int", "smallint", "tinyint", "bit"}, x.Kind) And &HFF).FirstOrDefault()
                        If c IsNot Nothing Then Exit For
                    Next
                End If
            End If
            If c IsNot Nothing AndAlso Not Fits(c, vals) Then c = Nothing
            If c Is Nothing Then c = Infer(vals)
            If c.Kind = "nvarchar" AndAlso vals.Any(Function(v) TypeOf v Is String AndAlso CStr(v).Length > 4000) Then c.Max = True
            c.Name = If(Regex.IsMatch(name, "[()+*/'=]|^-|\s-\s"), "", name)
            res.Columns.Add(c)
            For Each row In res.Rows : row(i) = Conv(c, row(i)) : Next
        Next
        Return res
    End Function

    ' strict (a type guessed from a name): whole numbers for int kinds, 0/1 for bit
    Shared Function Fits(c As TSqlColumn, vals As List(Of Object), Optional strict As Boolean = False) As Boolean
        If strict AndAlso {"int", "bigint", "smallint", "tinyint", "bit"}.Contains(c.Kind) AndAlso
            Not vals.All(Function(v) TypeOf v Is Long AndAlso (c.Kind <> "bit" OrElse CLng(v) = 0 OrElse CLng(v) = 1)) Then Return False
        ' a whole number beyond Int32 (journal numbers yyMMddNNNN) does not fit an int column
        If c.Kind = "int" AndAlso vals.Any(Function(v) TypeOf v Is Long AndAlso (CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue)) Then Return False
        Select Case c.Kind
            Case "nvarchar" : Return True
            Case "varbinary" : Return vals.All(Function(v) TypeOf v Is Byte())
            Case "datetime" : Return vals.All(Function(v) ParseDate(v).HasValue)
            Case Else
                Return vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double OrElse
                    (TypeOf v Is String AndAlso (Double.TryParse(CStr(v), NumberStyles.Float, Inv, Nothing) OrElse (c.Kind = "bit" AndAlso {"true", "false"}.Contains(CStr(v).ToLowerInvariant())))))
        End Select
    End Function

    Shared Function Infer(vals As List(Of Object)) As TSqlColumn
        If vals.Count = 0 Then Return MapDecl("int")
        If vals.All(Function(v) TypeOf v Is Long) Then Return MapDecl(If(vals.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint"))
        If vals.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then Return MapDecl("float")
        If vals.All(Function(v) TypeOf v Is Byte()) Then Return MapDecl("varbinary")
        ' stored dates, and ISNULL(MAX(date), 0) giving 0 beside them
        Dim isDate = Function(v As Object) TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")
        If vals.Any(isDate) AndAlso vals.All(Function(v) isDate(v) OrElse TypeOf v Is Long) Then Return MapDecl("datetime")
        Return MapDecl("nvarchar")
    End Function

    Shared Function Conv(c As TSqlColumn, v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Select Case c.Kind
            Case "int", "bigint", "smallint", "tinyint"
                If TypeOf v Is Long Then Return v
                Return CLng(Math.Round(Double.Parse(Convert.ToString(v, Inv), NumberStyles.Float, Inv)))
            Case "bit"
                If TypeOf v Is String AndAlso {"true", "false"}.Contains(CStr(v).ToLowerInvariant()) Then Return CStr(v).ToLowerInvariant() = "true"
                Return Double.Parse(Convert.ToString(v, Inv), NumberStyles.Float, Inv) <> 0
            Case "decimal", "money"
                If TypeOf v Is Long Then Return CDec(CLng(v))
                Return CDec(Double.Parse(Convert.ToString(v, Inv), NumberStyles.Float, Inv))
            Case "float", "real" : Return Double.Parse(Convert.ToString(v, Inv), NumberStyles.Float, Inv)
            Case "datetime" : Return ParseDate(v).Value
            Case "varbinary" : Return v
            Case Else
                If TypeOf v Is Byte() Then Return BitConverter.ToString(CType(v, Byte())).Replace("-", "")
                Return Convert.ToString(v, Inv)
        End Select
    End Function

    ' ================= dates =================
    Shared ReadOnly MdyRx As New Regex("^(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2})(\.\d+)?)?\s*([AaPp][Mm])?)?$")
    Shared ReadOnly IsoRx As New Regex("^(\d{4})-(\d{1,2})-(\d{1,2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(\.\d+)?)?)?$")

    Shared Function ParseDate(v As Object) As DateTime?
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v))
        If Not TypeOf v Is String Then Return Nothing
        Dim s = CStr(v).Trim()
        Dim m = IsoRx.Match(s), y, mo, d As Integer
        If m.Success Then
            y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : d = CInt(m.Groups(3).Value)
        Else
            m = MdyRx.Match(s)
            If Not m.Success Then Return Nothing
            mo = CInt(m.Groups(1).Value) : d = CInt(m.Groups(2).Value) : y = CInt(m.Groups(3).Value)
            ' A month above 12 with a day of 12 or less swaps the two, so '13/01/2020' reads as 13
            ' January. SQL Server, under the default mdy order, rejects it as out of range.
            If mo > 12 AndAlso d <= 12 Then Dim x = mo : mo = d : d = x
        End If
        If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > DateTime.DaysInMonth(y, mo) Then Return Nothing
        Dim dt As New DateTime(y, mo, d)
        If m.Groups(4).Success Then
            Dim h = CInt(m.Groups(4).Value)
            Dim ampm = If(m.Groups.Count > 8, m.Groups(8).Value.ToUpperInvariant(), "")
            If ampm = "PM" AndAlso h < 12 Then h += 12
            If ampm = "AM" AndAlso h = 12 Then h = 0
            dt = dt.AddHours(h).AddMinutes(CInt(m.Groups(5).Value))
            If m.Groups(6).Success Then dt = dt.AddSeconds(CInt(m.Groups(6).Value))
            If m.Groups(7).Success Then dt = dt.AddMilliseconds(Math.Round(Double.Parse("0" & m.Groups(7).Value, Inv) * 1000))
        End If
        Return dt
    End Function

    ' A text that is a date as the programs write them becomes the stored form.
    Shared Function CanonDate(s As String) As String
        If s.Length < 8 OrElse s.Length > 30 OrElse Not Char.IsDigit(s(0)) Then Return s
        Dim d = ParseDate(s)
        Return If(d.HasValue, d.Value.ToString(DateFmt, Inv), s)
    End Function

    ' ================= translation =================
    Shared Function StripDbo(t As List(Of Tok)) As List(Of Tok)
        Dim r = New List(Of Tok)(t)
        For i = r.Count - 2 To 0 Step -1
            If i < r.Count - 1 AndAlso r(i).IsName() AndAlso r(i).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso r(i + 1).Text = "." Then
                r.RemoveRange(i, 2)
                If i >= 2 AndAlso r(i - 1).Text = "." AndAlso r(i - 2).IsName() Then r.RemoveRange(i - 2, 2)
            End If
        Next
        Return r
    End Function

    Shared Function Match(t As List(Of Tok), open As Integer) As Integer
        Dim d = 0
        For j = open To t.Count - 1
            If t(j).Kind = "O"c AndAlso t(j).Text = "(" Then d += 1
            If t(j).Kind = "O"c AndAlso t(j).Text = ")" Then d -= 1 : If d = 0 Then Return j
        Next
        Return t.Count - 1
    End Function

    Shared Function Join(t As IEnumerable(Of Tok)) As String
        Return String.Join(" ", t.Select(Function(x) x.Sql()))
    End Function

    Shared ReadOnly StrFuncs As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"SQL_LEFT", "SQL_RIGHT", "SUBSTRING", "SUBSTR", "UPPER", "LOWER",
        "LTRIM", "RTRIM", "TRIM", "REPLACE", "CHAR", "NCHAR", "SPACE", "REPLICATE", "STR", "CONCAT", "DATENAME"}

    Shared ReadOnly SqliteWords As New HashSet(Of String) From {"LIMIT", "OFFSET", "GLOB", "REGEXP", "NOTNULL", "ISNULL", "INDEXED", "RAISE", "VACUUM", "PRAGMA", "AUTOINCREMENT", "DEFERRABLE"}

    ' T-SQL expression/statement -> SQLite text.
    Function Tr(src As List(Of Tok)) As String
        Dim t = StripDbo(src)
        For j = 0 To t.Count - 1
            ' names that SQL Server takes as plain names but SQLite reserves (a column named Limit)
            If (SqliteWords.Contains(t(j).Up) AndAlso Txt(t, j + 1) <> "(") OrElse (t(j).Kind = "I"c AndAlso t(j).Text.IndexOfAny({"#"c, "$"c}) >= 0) Then t(j) = New Tok("Q"c, t(j).Text)
        Next
        Dim i = 0
        While i < t.Count
            Dim k = t(i), u = k.Up, nx = Txt(t, i + 1)
            If k.Kind = "S"c Then k.Text = CanonDate(k.Text)
            If k.Kind = "P"c Then
                Select Case k.Text.ToUpperInvariant()
                    Case "@@IDENTITY" : t(i) = New Tok("I"c, "last_insert_rowid()")
                    Case "@@ROWCOUNT" : t(i) = New Tok("I"c, "changes()")
                End Select
            End If
            If u = "CURRENT_TIMESTAMP" Then t(i) = New Tok("I"c, "strftime('%Y-%m-%d %H:%M:%f','now','localtime')")
            If u = "TOP" AndAlso (Up(t, i - 1) = "SELECT" OrElse Up(t, i - 1) = "DISTINCT") Then
                Dim n As String, e = i + 1
                If Txt(t, e) = "(" Then n = Txt(t, e + 1) : e += 3 Else n = Txt(t, e) : e += 1
                Dim pct = Up(t, e) = "PERCENT"
                If pct Then e += 1
                ' WITH TIES is dropped, so exactly n rows come back. SQL Server also returns the
                ' rows that tie with the last one.
                If Up(t, e) = "WITH" AndAlso Up(t, e + 1) = "TIES" Then e += 2
                t.RemoveRange(i, e - i)
                ' TOP n PERCENT is removed and no LIMIT is added, so every row comes back rather
                ' than that share of the rows.
                If Not pct Then
                    Dim d = 0, j = i
                    While j < t.Count
                        If t(j).Text = "(" Then d += 1
                        If t(j).Text = ")" Then d -= 1 : If d < 0 Then Exit While
                        If d = 0 AndAlso (t(j).Up = "UNION" OrElse t(j).Text = ";") Then Exit While
                        j += 1
                    End While
                    t.InsertRange(j, {New Tok("I"c, "LIMIT"), New Tok("N"c, n)})
                End If
                Continue While
            End If
            If k.Kind = "I"c AndAlso nx = "(" Then
                Select Case u
                    Case "ISNULL" : k.Text = "IFNULL"
                    Case "GETDATE", "SYSDATETIME"
                        t.RemoveRange(i, 3) : t.Insert(i, New Tok("I"c, "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"))
                    Case "SCOPE_IDENTITY"
                        t.RemoveRange(i, 3) : t.Insert(i, New Tok("I"c, "last_insert_rowid()"))
                    Case "LEFT", "RIGHT" : k.Text = "SQL_" & u
                    Case "COUNT_BIG" : k.Text = "COUNT"
                    Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                        If t(i + 2).Kind = "I"c Then t(i + 2) = New Tok("S"c, t(i + 2).Text)
                    Case "CONVERT"
                        Dim j = i + 2, d = 0
                        While j < t.Count AndAlso Not (d = 0 AndAlso t(j).Text = ",")
                            If t(j).Text = "(" Then d += 1
                            If t(j).Text = ")" Then d -= 1
                            j += 1
                        End While
                        Dim ty = String.Join("", t.Skip(i + 2).Take(j - i - 2).Select(Function(x) x.Text))
                        t.RemoveRange(i + 2, j - i - 2) : t.Insert(i + 2, New Tok("S"c, ty))
                    Case "CAST"
                        Dim e = Match(t, i + 1), d = 0
                        For j = i + 2 To e - 1
                            If t(j).Text = "(" Then d += 1
                            If t(j).Text = ")" Then d -= 1
                            If d = 0 AndAlso t(j).Up = "AS" Then
                                Dim ty = String.Join("", t.Skip(j + 1).Take(e - j - 1).Select(Function(x) x.Text))
                                t.RemoveRange(j, e - j) : t.Insert(j, New Tok("O"c, ",")) : t.Insert(j + 1, New Tok("S"c, ty))
                                k.Text = "SQL_CAST"
                                Exit For
                            End If
                        Next
                    Case "COL_LENGTH", "OBJECT_ID"
                        Dim e = Match(t, i + 1)
                        Dim args = t.Skip(i + 2).Take(e - i - 2).Where(Function(x) x.Kind = "S"c).Select(Function(x) x.Text).ToList()
                        Dim obj = Regex.Replace(args(0), "^(\[?\w+\]?\.)*", "").Trim("["c, "]"c).Replace("'", "''")
                        Dim q As String
                        If u = "COL_LENGTH" Then
                            q = "(SELECT 1 FROM pragma_table_info('" & obj & "') WHERE name = '" & args(1).Replace("'", "''") & "' COLLATE NOCASE)"
                        Else
                            Dim ty = If(args.Count > 1, If(args(1).Trim().ToUpperInvariant() = "V", " AND type = 'view'", " AND type = 'table'"), "")
                            q = "(SELECT 1 FROM sqlite_master WHERE name = '" & obj & "' COLLATE NOCASE" & ty & ")"
                        End If
                        t.RemoveRange(i, e - i + 1) : t.Insert(i, New Tok("I"c, q))
                End Select
            End If
            If u = "INSERT" AndAlso Up(t, i + 1) <> "INTO" Then t.Insert(i + 1, New Tok("I"c, "INTO"))
            If u = "DELETE" AndAlso Up(t, i + 1) <> "FROM" AndAlso i = 0 Then t.Insert(i + 1, New Tok("I"c, "FROM"))
            i += 1
        End While
        Concat(t)
        Return Join(t)
    End Function

    ' "+" between strings -> "||" (string literal, text parameter, text column, string function).
    Sub Concat(t As List(Of Tok))
        Dim chainEnd = -1
        For i = 1 To t.Count - 2
            If t(i).Kind <> "O"c OrElse t(i).Text <> "+" Then Continue For
            Dim str = False
            If chainEnd >= 0 Then
                str = True
                For j = chainEnd + 1 To i - 1
                    If Not (t(j).Kind = "I"c OrElse t(j).Kind = "Q"c OrElse t(j).Kind = "S"c OrElse t(j).Kind = "P"c OrElse t(j).Kind = "N"c OrElse t(j).Text = ".") OrElse
                        {"AND", "OR", "WHEN", "THEN", "ELSE", "END", "FROM", "WHERE", "AS", "LIKE", "SELECT", "SET", "ON", "IS", "NOT", "IN", "BETWEEN"}.Contains(t(j).Up) Then str = False : Exit For
                Next
            End If
            If Not str Then str = OperandIsStr(t, i - 1, False) OrElse OperandIsStr(t, i + 1, True)
            If str Then t(i) = New Tok("O"c, "||") : chainEnd = i Else chainEnd = -1
        Next
    End Sub

    Function OperandIsStr(t As List(Of Tok), j As Integer, forward As Boolean) As Boolean
        If j < 0 OrElse j >= t.Count Then Return False
        Dim k = t(j)
        Select Case k.Kind
            Case "S"c : Return True
            Case "P"c
                Dim v As Object = Nothing
                Return Prm IsNot Nothing AndAlso k.Text.Length > 1 AndAlso Prm.TryGetValue(k.Text.Substring(1), v) AndAlso TypeOf v Is String
            Case "N"c : Return False
            Case "I"c, "Q"c
                If forward AndAlso Txt(t, j + 1) = "(" Then Return FuncIsStr(t, j)
                If forward AndAlso Txt(t, j + 1) = "." Then Return OperandIsStr(t, j + 2, True)
                If {"CASE", "NULL", "END"}.Contains(k.Up) Then Return False
                Dim ty As String = Nothing
                ' a table-qualified column has the one type of that table's column
                If CurrentDb IsNot Nothing AndAlso j >= 2 AndAlso t(j - 1).Text = "." AndAlso Catalog().TryGetValue(t(j - 2).Text & "." & k.Text, ty) Then Return IsText(ty)
                ' a bare column name is text when it is text in every table that has it
                Return CurrentDb IsNot Nothing AndAlso Catalog().TryGetValue(k.Text, ty) AndAlso ty.Split("|"c).All(Function(x) IsText(x))
            Case Else
                If forward AndAlso k.Text = "(" Then Return OperandIsStr(t, j + 1, True)
                If Not forward AndAlso k.Text = ")" Then
                    Dim d = 0, o = j
                    While o >= 0
                        If t(o).Text = ")" Then d += 1
                        If t(o).Text = "(" Then d -= 1 : If d = 0 Then Exit While
                        o -= 1
                    End While
                    If o > 0 AndAlso t(o - 1).Kind = "I"c Then Return FuncIsStr(t, o - 1)
                    Return OperandIsStr(t, j - 1, False)
                End If
                Return False
        End Select
    End Function

    Function FuncIsStr(t As List(Of Tok), f As Integer) As Boolean
        Dim u = t(f).Up
        If StrFuncs.Contains(u) Then Return True
        If u = "CONVERT" Then Return IsText(Txt(t, f + 2))
        If u = "SQL_CAST" Then
            Dim e = Match(t, f + 1)
            Return IsText(Txt(t, e - 1))
        End If
        If u = "IFNULL" OrElse u = "COALESCE" Then Return OperandIsStr(t, f + 2, True)
        Return False
    End Function

    ' ================= DDL =================
    Shared Function CleanDdl(s As List(Of Tok)) As List(Of Tok)
        Dim t = StripDbo(s)
        Dim i = 0
        While i < t.Count
            Dim u = t(i).Up
            If u = "CLUSTERED" OrElse u = "NONCLUSTERED" OrElse u = "ROWGUIDCOL" Then t.RemoveAt(i) : Continue While
            If u = "WITH" AndAlso Txt(t, i + 1) = "(" Then t.RemoveRange(i, Match(t, i + 1) - i + 1) : Continue While
            If (u = "ON" OrElse u = "TEXTIMAGE_ON") AndAlso t.Count > i + 1 AndAlso t(i + 1).Text.ToUpperInvariant() = "PRIMARY" AndAlso Up(t, i + 2) <> "KEY" Then t.RemoveRange(i, 2) : Continue While
            If u = "COLLATE" Then t.RemoveRange(i, 2) : Continue While
            If u = "ASC" OrElse u = "DESC" Then t.RemoveAt(i) : Continue While
            i += 1
        End While
        Return t
    End Function

    ' Splits tokens at the commas that stand outside parentheses.
    Shared Function SplitCommas(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}, d = 0
        For Each k In t
            If k.Text = "(" Then d += 1
            If k.Text = ")" Then d -= 1
            If d = 0 AndAlso k.Kind = "O"c AndAlso k.Text = "," Then r.Add(New List(Of Tok)) Else r(r.Count - 1).Add(k)
        Next
        Return r.Where(Function(x) x.Count > 0).ToList()
    End Function

    ' A column definition: T-SQL type kept as declared type, text columns COLLATE NOCASE.
    Function ColumnDef(c As List(Of Tok), forAdd As Boolean, ByRef identity As Boolean) As String
        Dim name = "[" & c(0).Text & "]"
        Dim j = 2
        Dim ty = If(c.Count > 1, c(1).Text, "")
        If Txt(c, 2) = "(" Then
            Dim e = Match(c, 2)
            ty &= "(" & String.Join(",", c.Skip(3).Take(e - 3).Where(Function(x) x.Text <> ",").Select(Function(x) If(x.Up = "MAX", "-1", x.Text))) & ")"
            j = e + 1
        End If
        Dim rest As New List(Of Tok)
        identity = False
        While j < c.Count
            Dim u = c(j).Up
            If u = "IDENTITY" Then
                identity = True
                If Txt(c, j + 1) = "(" Then j = Match(c, j + 1)
            ElseIf u = "PRIMARY" AndAlso identity Then
                j += 1
            Else
                rest.Add(c(j))
            End If
            j += 1
        End While
        Dim restSql = Tr(rest)
        If forAdd Then
            ' SQLite ADD COLUMN takes a plain default, not one in parentheses.
            Dim m = Regex.Match(restSql, "DEFAULT\s*((?:\(\s*)+)(.*?)((?:\s*\))+)", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim v = m.Groups(2).Value
                If v.StartsWith("strftime") Then v = "'" & DateTime.Now.ToString(DateFmt, Inv) & "'"
                restSql = restSql.Replace(m.Value, "DEFAULT " & v)
            End If
            If Regex.IsMatch(restSql, "NOT\s+NULL", RegexOptions.IgnoreCase) AndAlso Not restSql.ToUpperInvariant().Contains("DEFAULT") Then
                restSql = Regex.Replace(restSql, "NOT\s+NULL", "", RegexOptions.IgnoreCase)
            End If
        End If
        If identity Then Return name & " INTEGER PRIMARY KEY AUTOINCREMENT " & restSql
        ty = RealAffinity(ty)
        Return name & " " & ty & If(IsText(ty), " COLLATE NOCASE ", " ") & restSql
    End Function

    Function CreateTable(s As List(Of Tok)) As String
        Dim t = CleanDdl(s)
        Dim open = t.FindIndex(Function(x) x.Text = "(")
        Dim close = Match(t, open)
        Dim defs = SplitCommas(t.Skip(open + 1).Take(close - open - 1).ToList())
        Dim cols As New List(Of String), cons As New List(Of List(Of Tok)), hasIdentity = False
        For Each d In defs
            If {"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK"}.Contains(d(0).Up) Then
                cons.Add(d)
            Else
                Dim idt As Boolean
                cols.Add(ColumnDef(d, False, idt))
                hasIdentity = hasIdentity Or idt
            End If
        Next
        For Each d In cons
            Dim k = d.FindIndex(Function(x) x.Up = "PRIMARY")
            If hasIdentity AndAlso k >= 0 Then
                d = d.Skip(k).ToList() : d(0) = New Tok("I"c, "UNIQUE") : d.RemoveAt(1)
            End If
            cols.Add(Tr(d))
        Next
        Return "CREATE TABLE " & Join(t.Take(open).Skip(2)) & " (" & String.Join(", ", cols) & ")"
    End Function

    Function AlterTable(s As List(Of Tok)) As TSqlResult
        Dim name = s(2).Sql()
        Dim op = Up(s, 3)
        If op = "WITH" Then Return New TSqlResult
        ' ALTER COLUMN, NOCHECK and CHECK report success but change nothing. SQL Server alters the
        ' column's type or nullability, or disables and enables the constraints.
        If op = "ALTER" OrElse op = "NOCHECK" OrElse op = "CHECK" Then Return New TSqlResult
        If op = "DROP" Then
            ' DROP CONSTRAINT likewise succeeds without effect here, while SQL Server removes the
            ' constraint.
            If Up(s, 4) = "CONSTRAINT" Then Return New TSqlResult
            Return Ddl("ALTER TABLE " & name & " DROP COLUMN " & s(If(Up(s, 4) = "COLUMN", 5, 4)).Sql())
        End If
        If op = "ADD" Then
            For Each d In SplitCommas(CleanDdl(s.Skip(4).ToList()))
                If d(0).Up = "CONSTRAINT" OrElse d(0).Up = "PRIMARY" OrElse d(0).Up = "UNIQUE" OrElse d(0).Up = "FOREIGN" Then Continue For
                If d(0).Up = "COLUMN" Then d.RemoveAt(0)
                Dim idt As Boolean
                Ddl("ALTER TABLE " & name & " ADD COLUMN " & ColumnDef(d, True, idt))
            Next
            Return New TSqlResult
        End If
        Return Ddl(Tr(s))
    End Function

    ' SELECT ... INTO t FROM ...: the select's result decides the new table's column types.
    Function SelectInto(s As List(Of Tok), at As Integer) As TSqlResult
        Dim target = StripDbo(s.Skip(at + 1).ToList())(0).Sql()
        Dim sel = s.Take(at).Concat(s.Skip(at + 2)).ToList()
        Dim r = Run(Tr(sel), "SELECT")
        Dim defs = r.Columns.Select(Function(c, i) "[" & If(c.Name = "", "Column" & (i + 1), c.Name) & "] " & SqlType(c)).ToList()
        Using c = Open(), tx = c.BeginTransaction()
            Using cmd = c.CreateCommand()
                cmd.CommandText = "CREATE TABLE " & target & " (" & String.Join(", ", defs) & ")"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "INSERT INTO " & target & " VALUES (" & String.Join(",", r.Columns.Select(Function(x, i) "@p" & i)) & ")"
                For Each row In r.Rows
                    cmd.Parameters.Clear()
                    For i = 0 To row.Length - 1 : cmd.Parameters.AddWithValue("@p" & i, ToSqlite(row(i))) : Next
                    cmd.ExecuteNonQuery()
                Next
            End Using
            tx.Commit()
        End Using
        Catalogs.Clear()
        Return New TSqlResult With {.Count = r.Rows.Count}
    End Function

    ' decimal(p,s>0) and money are declared "real_..." so that SQLite keeps them as REAL (whole
    ' amounts too): amount / count then divides as on SQL Server. MapDecl reads the T-SQL type back.
    Shared Function RealAffinity(ty As String) As String
        Dim k = MapDecl(ty)
        If k IsNot Nothing AndAlso ((k.Kind = "decimal" AndAlso k.Scale > 0) OrElse k.Kind = "money") AndAlso Not ty.StartsWith("real_") Then Return "real_" & ty
        Return ty
    End Function

    Shared Function SqlType(c As TSqlColumn) As String
        Select Case c.Kind
            Case "decimal" : Return RealAffinity("decimal(38," & c.Scale & ")")
            Case "money" : Return "real_money"
            Case "nvarchar" : Return If(c.Max, "nvarchar(-1)", "nvarchar(4000)") & " COLLATE NOCASE"
            Case "varbinary" : Return "varbinary(-1)"
            Case Else : Return c.Kind
        End Select
    End Function

    ' BULK INSERT t FROM 'file' WITH (FIRSTROW=n, FIELDTERMINATOR=',', ROWTERMINATOR='\n', KEEPNULLS)
    Function BulkInsert(s As List(Of Tok)) As TSqlResult
        Dim t = StripDbo(s)
        Dim table = t(2).Sql()
        Dim file = Server.MapPath(t(4).Text, BaseDir)
        Dim opt = Function(n As String, def As String) As String
                      Dim k = t.FindIndex(Function(x) x.Up = n)
                      Return If(k < 0, def, t(k + 2).Text)
                  End Function
        Dim firstRow = CInt(opt("FIRSTROW", "1")), ft = Regex.Unescape(opt("FIELDTERMINATOR", "\t")), rt = Regex.Unescape(opt("ROWTERMINATOR", "\n"))
        If Not IO.File.Exists(file) Then Return TSqlResult.Fail(4860, "Cannot bulk load. The file """ & t(4).Text & """ does not exist or you don't have file access rights.")
        Dim lines = IO.File.ReadAllText(file).Split({rt}, StringSplitOptions.None).Select(Function(l) l.TrimEnd(ControlChars.Cr)).ToList()
        Dim count = 0L
        Using c = Open(), tx = c.BeginTransaction(), cmd = c.CreateCommand()
            cmd.CommandText = "SELECT COUNT(*) FROM pragma_table_info('" & t(2).Text.Replace("'", "''") & "')"
            Dim ncol = CInt(CLng(cmd.ExecuteScalar()))
            cmd.CommandText = "INSERT INTO " & table & " VALUES (" & String.Join(",", Enumerable.Range(0, ncol).Select(Function(i) "@p" & i)) & ")"
            For li = firstRow - 1 To lines.Count - 1
                If lines(li) = "" Then Continue For
                Dim f = lines(li).Split({ft}, StringSplitOptions.None)
                cmd.Parameters.Clear()
                For i = 0 To ncol - 1
                    ' An empty field always becomes NULL here, whether or not KEEPNULLS is given.
                    ' SQL Server without KEEPNULLS puts the column's default there instead.
                    cmd.Parameters.AddWithValue("@p" & i, If(i < f.Length AndAlso f(i) <> "", CObj(CanonDate(f(i))), DBNull.Value))
                Next
                count += cmd.ExecuteNonQuery()
            Next
            tx.Commit()
        End Using
        Return New TSqlResult With {.Count = count}
    End Function

    ' ================= functions registered on each connection =================
    Shared Function Nul(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function
    Shared Function S(v As Object) As String
        Return Convert.ToString(v, Inv)
    End Function

    Shared Function DatePart(part As String, d As DateTime) As Long
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return d.Year
            Case "month", "mm", "m" : Return d.Month
            Case "day", "dd", "d" : Return d.Day
            Case "dayofyear", "dy", "y" : Return d.DayOfYear
            Case "weekday", "dw" : Return CInt(d.DayOfWeek) + 1
            Case "hour", "hh" : Return d.Hour
            Case "minute", "mi", "n" : Return d.Minute
            Case "second", "ss", "s" : Return d.Second
            Case "quarter", "qq", "q" : Return (d.Month - 1) \ 3 + 1
            ' Any other part, week and millisecond included, gives the millisecond here. SQL
            ' Server gives the week number for week and raises an error for a part it does not
            ' know.
            Case Else : Return d.Millisecond
        End Select
    End Function

    Shared Function DateAdd(part As String, n As Double, d As DateTime) As DateTime
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return d.AddYears(CInt(Math.Truncate(n)))
            Case "quarter", "qq", "q" : Return d.AddMonths(3 * CInt(Math.Truncate(n)))
            Case "month", "mm", "m" : Return d.AddMonths(CInt(Math.Truncate(n)))
            Case "week", "wk", "ww" : Return d.AddDays(7 * Math.Truncate(n))
            Case "hour", "hh" : Return d.AddHours(Math.Truncate(n))
            Case "minute", "mi", "n" : Return d.AddMinutes(Math.Truncate(n))
            Case "second", "ss", "s" : Return d.AddSeconds(Math.Truncate(n))
            ' Every part not listed, millisecond included, adds whole days here. SQL Server's
            ' DATEADD adds milliseconds for millisecond.
            Case Else : Return d.AddDays(Math.Truncate(n))
        End Select
    End Function

    Shared Function DateDiff(part As String, a As DateTime, b As DateTime) As Long
        Select Case part.ToLowerInvariant()
            Case "year", "yy", "yyyy" : Return b.Year - a.Year
            Case "quarter", "qq", "q" : Return (b.Year * 4 + (b.Month - 1) \ 3) - (a.Year * 4 + (a.Month - 1) \ 3)
            Case "month", "mm", "m" : Return (b.Year * 12 + b.Month) - (a.Year * 12 + a.Month)
            Case "week", "wk", "ww" : Return CLng((b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).TotalDays / 7)
            ' Hours, minutes and seconds count whole elapsed units rounded down, so 10:59 to 11:01
            ' gives 0 hours. SQL Server counts the hour boundaries crossed and gives 1.
            Case "hour", "hh" : Return CLng(Math.Floor((b - a).TotalHours))
            Case "minute", "mi", "n" : Return CLng(Math.Floor((b - a).TotalMinutes))
            Case "second", "ss", "s" : Return CLng(Math.Floor((b - a).TotalSeconds))
            ' Any part not listed, millisecond included, counts days here, whereas SQL Server
            ' counts milliseconds for millisecond.
            Case Else : Return CLng((b.Date - a.Date).TotalDays)
        End Select
    End Function

    ' CONVERT(type, v, style) / CAST(v AS type)
    Shared Function ConvertTo(ty As String, v As Object, style As Object) As Object
        If Nul(v) Then Return DBNull.Value
        Dim c = MapDecl(ty)
        If c Is Nothing Then Return v
        Select Case c.Kind
            Case "datetime"
                Dim d = ParseDate(v)
                If Not d.HasValue Then Throw New Exception("Conversion failed when converting date and/or time from character string.")
                If ty.ToLowerInvariant().StartsWith("date") AndAlso Not ty.ToLowerInvariant().StartsWith("datetime") Then d = d.Value.Date
                Return d.Value.ToString(DateFmt, Inv)
            Case "nvarchar"
                Dim txt As String
                Dim d = If(TypeOf v Is String, ParseDate(v), Nothing)
                ' Without a style, or when the value is not ISO-form text, a date stays in the
                ' stored 'yyyy-MM-dd HH:mm:ss.fff' form, and an unknown style falls back to that
                ' form. SQL Server's default style gives 'mon dd yyyy hh:miAM' and rejects an
                ' invalid style number.
                If d.HasValue AndAlso IsoRx.IsMatch(CStr(v)) AndAlso Not Nul(style) Then
                    Dim fmt = CInt(style)
                    Select Case fmt
                        Case 101 : txt = d.Value.ToString("MM/dd/yyyy", Inv)
                        Case 103 : txt = d.Value.ToString("dd/MM/yyyy", Inv)
                        Case 104 : txt = d.Value.ToString("dd.MM.yyyy", Inv)
                        Case 105 : txt = d.Value.ToString("dd-MM-yyyy", Inv)
                        Case 106 : txt = d.Value.ToString("dd MMM yyyy", Inv)
                        Case 108 : txt = d.Value.ToString("HH:mm:ss", Inv)
                        Case 111 : txt = d.Value.ToString("yyyy/MM/dd", Inv)
                        Case 112 : txt = d.Value.ToString("yyyyMMdd", Inv)
                        Case 23 : txt = d.Value.ToString("yyyy-MM-dd", Inv)
                        Case 120 : txt = d.Value.ToString("yyyy-MM-dd HH:mm:ss", Inv)
                        Case Else : txt = d.Value.ToString(DateFmt, Inv)
                    End Select
                ElseIf TypeOf v Is Double Then
                    ' A float becomes text with up to 12 decimals and no exponent here. SQL
                    ' Server's default style gives at most six digits and uses scientific notation
                    ' when needed.
                    txt = CDbl(v).ToString("0.############", Inv)
                Else
                    txt = S(v)
                End If
                ' A text type with no length, such as plain varchar, is not cut here. SQL Server's
                ' CAST and CONVERT take a missing length as 30.
                Dim m = Regex.Match(ty, "\(\s*(\d+)\s*\)")
                If m.Success AndAlso txt.Length > CInt(m.Groups(1).Value) Then txt = txt.Substring(0, CInt(m.Groups(1).Value))
                Return txt
            ' Text such as '1.5' is parsed and truncated to 1 here. SQL Server will not convert
            ' such a varchar to int and raises a conversion error.
            Case "int", "bigint", "smallint", "tinyint" : Return CLng(Math.Truncate(Double.Parse(S(v), NumberStyles.Float, Inv)))
            ' The text 'TRUE' or 'FALSE' fails Double.Parse here and raises an exception. SQL
            ' Server converts those strings to 1 and 0.
            Case "bit" : Return If(Double.Parse(S(v), NumberStyles.Float, Inv) <> 0, 1L, 0L)
            Case "decimal" : Return Math.Round(Double.Parse(S(v), NumberStyles.Float, Inv), c.Scale, MidpointRounding.AwayFromZero)
            Case "money" : Return Math.Round(Double.Parse(S(v), NumberStyles.Float, Inv), 4)
            Case "float", "real" : Return Double.Parse(S(v), NumberStyles.Float, Inv)
            Case Else : Return v
        End Select
    End Function

    Shared Function Dt(v As Object) As DateTime?
        If Nul(v) Then Return Nothing
        Return ParseDate(v)
    End Function

    Shared Sub AddFunctions(c As SqliteConnection)
        ' A negative length gives an empty string here. SQL Server's LEFT and RIGHT raise an
        ' invalid length error instead.
        c.CreateFunction(Of Object, Object, Object)("SQL_LEFT", Function(a, n) If(Nul(a) OrElse Nul(n), DBNull.Value, CObj(Left(S(a), Math.Max(0, CInt(n))))))
        c.CreateFunction(Of Object, Object, Object)("SQL_RIGHT", Function(a, n) If(Nul(a) OrElse Nul(n), DBNull.Value, CObj(Right(S(a), Math.Max(0, CInt(n))))))
        c.CreateFunction(Of Object, Object)("LEN", Function(a) If(Nul(a), DBNull.Value, CObj(CLng(S(a).TrimEnd(" "c).Length))))
        c.CreateFunction(Of Object, Object, Object)("CHARINDEX", Function(f, a) If(Nul(f) OrElse Nul(a), DBNull.Value, CObj(CLng(S(a).IndexOf(S(f), StringComparison.OrdinalIgnoreCase) + 1))))
        c.CreateFunction(Of Object, Object, Object, Object)("CHARINDEX", Function(f, a, st) If(Nul(f) OrElse Nul(a), DBNull.Value,
            CObj(CLng(S(a).IndexOf(S(f), Math.Min(S(a).Length, Math.Max(0, CInt(st) - 1)), StringComparison.OrdinalIgnoreCase) + 1))))
        c.CreateFunction(Of Object, Object, Object, Object)("DATEADD", Function(p, n, d) If(Dt(d).HasValue AndAlso Not Nul(n), CObj(DateAdd(S(p), CDbl(n), Dt(d).Value).ToString(DateFmt, Inv)), DBNull.Value))
        c.CreateFunction(Of Object, Object, Object, Object)("DATEDIFF", Function(p, a, b) If(Dt(a).HasValue AndAlso Dt(b).HasValue, CObj(DateDiff(S(p), Dt(a).Value, Dt(b).Value)), DBNull.Value))
        c.CreateFunction(Of Object, Object, Object)("DATEPART", Function(p, d) If(Dt(d).HasValue, CObj(DatePart(S(p), Dt(d).Value)), DBNull.Value))
        ' Every part that starts with m, minute and millisecond too, gives the month name, and
        ' weekday gives a number. SQL Server's DATENAME gives the minute or millisecond number and
        ' the name of the day.
        c.CreateFunction(Of Object, Object, Object)("DATENAME", Function(p, d) If(Dt(d).HasValue, CObj(If(S(p).ToLowerInvariant().StartsWith("m"), Dt(d).Value.ToString("MMMM", Inv), S(DatePart(S(p), Dt(d).Value)))), DBNull.Value))
        c.CreateFunction(Of Object, Object)("YEAR", Function(d) If(Dt(d).HasValue, CObj(CLng(Dt(d).Value.Year)), DBNull.Value))
        c.CreateFunction(Of Object, Object)("MONTH", Function(d) If(Dt(d).HasValue, CObj(CLng(Dt(d).Value.Month)), DBNull.Value))
        c.CreateFunction(Of Object, Object)("DAY", Function(d) If(Dt(d).HasValue, CObj(CLng(Dt(d).Value.Day)), DBNull.Value))
        c.CreateFunction(Of Object, Object, Object)("CONVERT", Function(ty, v) ConvertTo(S(ty), v, Nothing))
        c.CreateFunction(Of Object, Object, Object, Object)("CONVERT", Function(ty, v, st) ConvertTo(S(ty), v, st))
        c.CreateFunction(Of Object, Object, Object)("SQL_CAST", Function(v, ty) ConvertTo(S(ty), v, Nothing))
        ' A negative count gives an empty string here in both REPLICATE and SPACE. SQL Server
        ' returns NULL for both.
        c.CreateFunction(Of Object, Object, Object)("REPLICATE", Function(a, n) If(Nul(a), DBNull.Value, CObj(String.Concat(Enumerable.Repeat(S(a), Math.Max(0, CInt(n)))))))
        c.CreateFunction(Of Object, Object)("SPACE", Function(n) CObj(New String(" "c, Math.Max(0, CInt(n)))))
    End Sub
End Class
