' Stand-in for Microsoft SQL Server (TDS endpoint over SQLite), not the real server.
' This file: the TDS side of one client connection (PRELOGIN, LOGIN7, SQL batches, RPC requests,
' result sets, DONE counts and errors), as the SqlClient of the programs speaks it.

Public Class TdsSession
    Shared NextSpid As Integer = 51
    ReadOnly Client As TcpClient
    ReadOnly Net As NetworkStream
    ReadOnly Spid As Integer
    Dim PacketSize As Integer = 4096
    Dim TdsVersion As UInteger = &H74000004UI
    Dim LoginDb As String = "master"
    Public Sql As New TSqlSession
    ReadOnly Buf As New MemoryStream
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub New(c As TcpClient)
        Client = c : Net = c.GetStream()
        Spid = Threading.Interlocked.Increment(NextSpid)
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                If (status And &H18) <> 0 Then ResetConnection()
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : If Not Login(data) Then Exit Do
                    Case &H1 : Batch(data)
                    Case &H3 : Rpc(data)
                    Case &H6 : WriteDone(&HFD, &H20, 0, 0) : Send()
                    ' A transaction manager request gets only an empty DONE in this stub. No
                    ' transaction is begun, committed or rolled back, whereas SQL Server carries
                    ' the request out.
                    Case &HE : WriteDone(&HFD, 0, 0, 0) : Send()
                    Case Else : Exit Do
                End Select
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("session " & Spid & ": " & ex.ToString())
        Finally
            Sql.CurrentDb = Nothing
            Client.Close()
        End Try
    End Sub

    ' ---- packets ----
    Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim r = Net.Read(b, got, n - got)
            If r <= 0 Then Return Nothing
            got += r
        End While
        Return b
    End Function

    Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream, first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim len = h(2) * 256 + h(3)
            If len > 8 Then
                Dim body = ReadExact(len - 8)
                If body Is Nothing Then Return Nothing
                ms.Write(body, 0, body.Length)
            End If
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Sub Send()
        Dim data = Buf.ToArray() : Buf.SetLength(0)
        Dim max = PacketSize - 8, pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(max, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim h As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), CByte(Spid >> 8), CByte(Spid And 255), id, 0}
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n : id = CByte((id + 1) And 255)
            If last Then Exit Do
        Loop
        Net.Flush()
    End Sub

    ' ---- token writing ----
    Sub W(ParamArray b As Byte())
        Buf.Write(b, 0, b.Length)
    End Sub
    Sub WU16(v As Integer)
        W(CByte(v And 255), CByte((v >> 8) And 255))
    End Sub
    Sub WI32(v As Integer)
        W(BitConverter.GetBytes(v))
    End Sub
    Sub WI64(v As Long)
        W(BitConverter.GetBytes(v))
    End Sub
    Sub WBVar(s As String)
        W(CByte(s.Length)) : W(Encoding.Unicode.GetBytes(s))
    End Sub
    Sub WUSVar(s As String)
        WU16(s.Length) : W(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub WriteEnv(type As Byte, newV As String, oldV As String)
        W(&HE3) : WU16(3 + 2 * (newV.Length + oldV.Length)) : W(type) : WBVar(newV) : WBVar(oldV)
    End Sub

    Sub WriteDone(token As Byte, status As Integer, curCmd As Integer, count As Long)
        W(token) : WU16(status) : WU16(curCmd) : WI64(count)
    End Sub

    Sub WriteError(number As Integer, cls As Byte, msg As String, Optional state As Byte = 1)
        Dim srv = "SQLSTANDIN"
        W(&HAA) : WU16(4 + 1 + 1 + 2 + 2 * msg.Length + 1 + 2 * srv.Length + 1 + 4)
        ' In this stub the server name is fixed, the procedure name is empty and the line number
        ' is always 1. SQL Server reports its own name, the procedure and the line of the batch
        ' where the error arose.
        WI32(number) : W(state, cls) : WUSVar(msg) : WBVar(srv) : WBVar("") : WI32(1)
    End Sub

    ' ---- PRELOGIN / LOGIN7 ----
    Sub PreLogin()
        ' VERSION, ENCRYPTION (ENCRYPT_NOT_SUP), INSTOPT, THREADID (empty), MARS (off)
        Dim opts As Byte() = {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF}
        ' This stub always declares encryption unsupported and MARS off. SQL Server can negotiate
        ' TLS and MARS with the client.
        W(opts) : W(14, 0, 3, &HE8, 0, 0) : W(2) : W(0) : W(0)
        Send()
    End Sub

    Shared Function LoginString(d As Byte(), off As Integer, Optional pwd As Boolean = False) As String
        Dim ib = BitConverter.ToUInt16(d, off), cch = BitConverter.ToUInt16(d, off + 2)
        If cch = 0 Then Return ""
        Dim b(cch * 2 - 1) As Byte
        Array.Copy(d, ib, b, 0, cch * 2)
        If pwd Then
            For i = 0 To b.Length - 1
                Dim x = b(i) Xor &HA5
                b(i) = CByte(((x << 4) And &HF0) Or (x >> 4))
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    Function Login(d As Byte()) As Boolean
        TdsVersion = BitConverter.ToUInt32(d, 4)
        Dim want = BitConverter.ToInt32(d, 8)
        Dim user = LoginString(d, 40), pwd = LoginString(d, 44, True)
        Dim db = LoginString(d, 68), attach = LoginString(d, 82)
        ' This stub refuses integrated (Windows) authentication and every login other than sa. SQL
        ' Server accepts any login defined on it and, where it is set up for it, Windows
        ' authentication.
        If (d(25) And &H80) <> 0 OrElse Not user.Equals("sa", StringComparison.OrdinalIgnoreCase) OrElse pwd <> Server.SaPassword Then
            WriteError(18456, 14, "Login failed for user '" & user & "'.")
            WriteDone(&HFD, 2, 0, 0) : Send()
            Return False
        End If
        If db = "" Then db = "master"
        If attach <> "" Then
            Dim msg = Server.AttachFile(db, attach)
            If msg IsNot Nothing Then
                WriteError(If(msg.StartsWith("Database"), 1801, 5120), 16, msg)
                WriteError(1832, 16, "Cannot attach the file '" & attach & "' as database '" & db & "'.")
                WriteDone(&HFD, 2, 0, 0) : Send()
                Return False
            End If
        End If
        Dim name = Server.FindDb(db)
        If name Is Nothing Then
            WriteError(4060, 11, "Cannot open database """ & db & """ requested by the login. The login failed.")
            WriteError(18456, 14, "Login failed for user 'sa'.")
            WriteDone(&HFD, 2, 0, 0) : Send()
            Return False
        End If
        LoginDb = name : Sql.CurrentDb = name
        If want >= 512 AndAlso want <= 32767 Then PacketSize = want
        WriteEnv(1, name, "master")
        W(&HE3) : WU16(8) : W(7, 5) : W(Collation) : W(0)
        WriteEnv(2, "us_english", "")
        Dim prog = "Microsoft SQL Server"
        W(&HAD) : WU16(1 + 4 + 1 + 2 * prog.Length + 4) : W(1)
        W(CByte(TdsVersion >> 24), CByte((TdsVersion >> 16) And 255), CByte((TdsVersion >> 8) And 255), CByte(TdsVersion And 255))
        WBVar(prog) : W(14, 0, 3, &HE8)
        WriteEnv(4, PacketSize.ToString(), "4096")
        WriteDone(&HFD, 0, 0, 0)
        Send()
        Return True
    End Function

    Sub ResetConnection()
        ' A reset here only restores the login database. On a reset, SQL Server also drops
        ' temporary tables, ends open transactions and restores the session's SET options.
        Sql.CurrentDb = If(Server.FindDb(LoginDb), "master")
        W(&HE3) : WU16(3) : W(18, 0, 0)
    End Sub

    ' ---- requests ----
    Shared Function SkipHeaders(d As Byte()) As Integer
        If d.Length >= 4 Then
            Dim total = BitConverter.ToInt32(d, 0)
            If total >= 4 AndAlso total <= d.Length Then Return total
        End If
        Return 0
    End Function

    Sub Batch(d As Byte())
        Dim p = SkipHeaders(d)
        Dim text = Encoding.Unicode.GetString(d, p, d.Length - p)
        Dim res = Sql.Execute(text, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
        WriteResults(res, &HFD)
        WriteDone(&HFD, If(res.Any(Function(r) r.ErrorNumber <> 0), 2, 0), 0, 0)
        Send()
    End Sub

    Sub Rpc(d As Byte())
        Dim p = SkipHeaders(d)
        Dim proc As String
        Dim nlen = BitConverter.ToUInt16(d, p) : p += 2
        If nlen = &HFFFF Then
            Dim id = BitConverter.ToUInt16(d, p) : p += 2
            ' This stub maps only the well-known id of sp_executesql. Other well-known ids, such
            ' as sp_prepare, sp_execute and the cursor procedures, become "#" followed by the id,
            ' whereas SQL Server runs those procedures.
            proc = If(id = 10, "sp_executesql", "#" & id)
        Else
            proc = Encoding.Unicode.GetString(d, p, nlen * 2) : p += nlen * 2
        End If
        p += 2 ' option flags
        Dim names As New List(Of String), values As New List(Of Object)
        While p < d.Length AndAlso d(p) <> &H80 AndAlso d(p) <> &HFF
            Dim n = d(p) : p += 1
            Dim pn = Encoding.Unicode.GetString(d, p, n * 2) : p += n * 2
            p += 1 ' status
            names.Add(pn) : values.Add(ReadValue(d, p))
        End While
        Dim res As List(Of TSqlResult)
        proc = proc.Replace("[", "").Replace("]", "")
        If proc.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then proc = proc.Substring(4)
        If proc.StartsWith("master.dbo.", StringComparison.OrdinalIgnoreCase) Then proc = proc.Substring(11)
        If proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim prm As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For i = 2 To names.Count - 1
                prm(names(i).TrimStart("@"c)) = values(i)
            Next
            res = Sql.Execute(If(values.Count > 0, CStr(values(0)), ""), prm)
        Else
            res = Sql.CallProc(proc, names, values)
        End If
        WriteResults(res, &HFF)
        ' The return status is always 0 and no output parameter values are sent back. SQL Server
        ' returns the procedure's own return value and its output parameters.
        W(&H79) : WI32(0)
        WriteDone(&HFE, If(res.Any(Function(r) r.ErrorNumber <> 0), 2, 0), 0, 0)
        Send()
    End Sub

    ' Reads one parameter value (TYPE_INFO then the value) as a .NET value.
    Shared Function ReadValue(d As Byte(), ByRef p As Integer) As Object
        Dim t = d(p) : p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN BITN FLTN MONEYN DATETIMN GUID
                p += 1
                Dim len = d(p) : p += 1
                Dim v As Object = DBNull.Value
                If len > 0 Then v = FixedValue(t, d, p, len)
                p += len
                Return v
            Case &H30, &H32, &H34, &H38, &H7F, &H3B, &H3E, &H3D, &H3A, &H3C, &H7A
                Dim len = If(t = &H30 Or t = &H32, 1, If(t = &H34, 2, If(t = &H38 Or t = &H3B Or t = &H3A Or t = &H7A, 4, 8)))
                Dim code = If(t = &H32, &H68, If(t = &H3B Or t = &H3E, &H6D, If(t = &H3D Or t = &H3A, &H6F, If(t = &H3C Or t = &H7A, &H6E, &H26))))
                Dim v = FixedValue(CByte(code), d, p, CByte(len))
                p += len
                Return v
            Case &H1F : Return DBNull.Value
            Case &H6A, &H6C ' DECIMALN NUMERICN
                p += 2
                Dim scale = d(p) : p += 1
                Dim len = d(p) : p += 1
                If len = 0 Then Return DBNull.Value
                Dim sign = d(p)
                Dim mag(len - 1) As Byte ' unsigned little-endian magnitude, one zero byte on top
                Array.Copy(d, p + 1, mag, 0, len - 1) : p += len
                Dim bi As New BigInteger(mag)
                Dim v = CDec(bi) / CDec(Math.Pow(10, scale))
                Return If(sign = 0, -v, v)
            Case &H28 ' DATEN
                Dim len = d(p) : p += 1
                If len = 0 Then Return DBNull.Value
                Dim days = d(p) Or (d(p + 1) << 8) Or (d(p + 2) << 16) : p += 3
                Return New DateTime(1, 1, 1).AddDays(days)
            Case &H29, &H2A, &H2B ' TIMEN DATETIME2N DATETIMEOFFSETN
                Dim scale = d(p) : p += 1
                Dim len = d(p) : p += 1
                If len = 0 Then Return DBNull.Value
                Dim tl = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                Dim ticks As Long = 0
                For i = tl - 1 To 0 Step -1 : ticks = ticks * 256 + d(p + i) : Next
                ticks = CLng(ticks * Math.Pow(10, 7 - scale))
                Dim result As Object = New TimeSpan(ticks)
                If t <> &H29 Then
                    Dim days = d(p + tl) Or (d(p + tl + 1) << 8) Or (d(p + tl + 2) << 16)
                    result = New DateTime(1, 1, 1).AddDays(days).AddTicks(ticks)
                End If
                p += len
                Return result
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' (N)(VAR)CHAR, (VAR)BINARY
                Dim maxlen = BitConverter.ToUInt16(d, p) : p += 2
                Dim isText = t <> &HA5 AndAlso t <> &HAD
                If isText Then p += 5
                Dim bytes As Byte()
                If maxlen = &HFFFF Then
                    bytes = ReadPlp(d, p)
                Else
                    Dim len = BitConverter.ToUInt16(d, p) : p += 2
                    If len = &HFFFF Then bytes = Nothing Else bytes = d.Skip(p).Take(len).ToArray() : p += len
                End If
                If bytes Is Nothing Then Return DBNull.Value
                If Not isText Then Return bytes
                Return If(t = &HE7 Or t = &HEF, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
            Case &H63, &H23, &H22 ' NTEXT TEXT IMAGE
                p += 4
                If t <> &H22 Then p += 5
                Dim tp = d(p) : p += 1
                If tp = 0 Then Return DBNull.Value
                p += tp + 8
                Dim len = BitConverter.ToInt32(d, p) : p += 4
                Dim bytes = d.Skip(p).Take(len).ToArray() : p += len
                If t = &H22 Then Return bytes
                Return If(t = &H63, Encoding.Unicode.GetString(bytes), Encoding.Latin1.GetString(bytes))
            Case Else
                Throw New InvalidDataException("parameter type 0x" & t.ToString("X2") & " not handled")
        End Select
    End Function

    Shared Function ReadPlp(d As Byte(), ByRef p As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(d, p) : p += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = BitConverter.ToInt32(d, p) : p += 4
            If n = 0 Then Exit Do
            ms.Write(d, p, n) : p += n
        Loop
        Return ms.ToArray()
    End Function

    Shared Function FixedValue(t As Byte, d As Byte(), p As Integer, len As Byte) As Object
        Select Case t
            Case &H26
                Select Case len
                    Case 1 : Return CInt(d(p))
                    Case 2 : Return CInt(BitConverter.ToInt16(d, p))
                    Case 4 : Return BitConverter.ToInt32(d, p)
                    Case Else : Return BitConverter.ToInt64(d, p)
                End Select
            Case &H68 : Return d(p) <> 0
            Case &H6D : Return If(len = 4, CDbl(BitConverter.ToSingle(d, p)), BitConverter.ToDouble(d, p))
            Case &H6E
                If len = 4 Then Return CDec(BitConverter.ToInt32(d, p)) / 10000D
                Dim v = (CLng(BitConverter.ToInt32(d, p)) << 32) Or BitConverter.ToUInt32(d, p + 4)
                Return CDec(v) / 10000D
            Case &H6F
                If len = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, p)).AddMinutes(BitConverter.ToUInt16(d, p + 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, p)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, p + 4) / 0.3))
            Case Else : Return New Guid(d.Skip(p).Take(16).ToArray()).ToString()
        End Select
    End Function

    ' ---- results ----
    Sub WriteResults(res As List(Of TSqlResult), doneToken As Byte)
        For Each r In res
            If r.EnvDb IsNot Nothing Then WriteEnv(1, r.EnvDb, r.OldDb) : Continue For
            If r.ErrorNumber <> 0 Then
                WriteError(r.ErrorNumber, r.ErrorClass, r.Message)
                WriteDone(doneToken, &H3, 0, 0)
                Continue For
            End If
            If r.Columns IsNot Nothing Then
                WriteColumns(r)
                For Each row In r.Rows
                    W(&HD1)
                    For i = 0 To r.Columns.Count - 1 : WriteValue(r.Columns(i), row(i)) : Next
                Next
                WriteDone(doneToken, &H11, &HC1, r.Rows.Count)
            ElseIf r.Count >= 0 Then
                WriteDone(doneToken, &H11, &HC3, r.Count)
            Else
                WriteDone(doneToken, &H1, 0, 0)
            End If
        Next
    End Sub

    Sub WriteColumns(r As TSqlResult)
        W(&H81) : WU16(r.Columns.Count)
        For Each c In r.Columns
            ' This stub marks every column nullable, describes text always as nvarchar and
            ' decimals always with precision 38. SQL Server describes each column's declared type,
            ' length and nullability.
            WI32(0) : WU16(1)
            Select Case c.Kind
                Case "int" : W(&H26, 4)
                Case "bigint" : W(&H26, 8)
                Case "smallint" : W(&H26, 2)
                Case "tinyint" : W(&H26, 1)
                Case "bit" : W(&H68, 1)
                Case "decimal" : W(&H6A, 17, 38, CByte(c.Scale))
                Case "money" : W(&H6E, 8)
                Case "float" : W(&H6D, 8)
                Case "real" : W(&H6D, 4)
                Case "datetime" : W(&H6F, 8)
                Case "varbinary" : W(&HA5) : WU16(If(c.Max, &HFFFF, 8000))
                Case Else : W(&HE7) : WU16(If(c.Max, &HFFFF, 8000)) : W(Collation)
            End Select
            WBVar(c.Name)
        Next
    End Sub

    Sub WriteValue(c As TSqlColumn, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Kind
            Case "int", "bigint", "smallint", "tinyint"
                If isNull Then W(0) : Return
                Dim l = CLng(v)
                Select Case c.Kind
                    Case "int" : W(4) : WI32(CInt(l))
                    Case "bigint" : W(8) : WI64(l)
                    Case "smallint" : W(2) : W(BitConverter.GetBytes(CShort(l)))
                    Case Else : W(1, CByte(l))
                End Select
            Case "bit"
                If isNull Then W(0) Else W(1, CByte(If(CBool(v), 1, 0)))
            Case "decimal"
                If isNull Then W(0) : Return
                Dim dv = CDec(v)
                Dim scaled = Math.Round(Math.Abs(dv) * CDec(Math.Pow(10, c.Scale)), MidpointRounding.AwayFromZero)
                Dim mag = New BigInteger(scaled).ToByteArray()
                Dim b(15) As Byte
                Array.Copy(mag, b, Math.Min(16, mag.Length))
                W(17, CByte(If(dv < 0, 0, 1))) : W(b)
            Case "money"
                If isNull Then W(0) : Return
                Dim l = CLng(Math.Round(CDec(v) * 10000D, MidpointRounding.AwayFromZero))
                W(8) : WI32(CInt(l >> 32)) : W(BitConverter.GetBytes(CUInt(l And &HFFFFFFFFL)))
            Case "float"
                If isNull Then W(0) Else W(8) : W(BitConverter.GetBytes(CDbl(v)))
            Case "real"
                If isNull Then W(0) Else W(4) : W(BitConverter.GetBytes(CSng(v)))
            Case "datetime"
                If isNull Then W(0) : Return
                Dim dt = CDate(v)
                Dim days = (dt.Date - New DateTime(1900, 1, 1)).Days
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then days += 1 : ticks = 0
                W(8) : WI32(days) : W(BitConverter.GetBytes(CUInt(ticks)))
            Case Else
                Dim bytes As Byte() = Nothing
                If Not isNull Then bytes = If(c.Kind = "varbinary", CType(v, Byte()), Encoding.Unicode.GetBytes(CStr(v)))
                If c.Max Then
                    If bytes Is Nothing Then WI64(-1) : Return
                    WI64(bytes.Length)
                    If bytes.Length > 0 Then WI32(bytes.Length) : W(bytes)
                    WI32(0)
                Else
                    If bytes Is Nothing Then WU16(&HFFFF) Else WU16(bytes.Length) : W(bytes)
                End If
        End Select
    End Sub
End Class
