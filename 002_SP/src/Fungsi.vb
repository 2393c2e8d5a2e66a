''' <summary>
''' Shared functions called from every part of the program (also as Fungsi.X).
''' </summary>
Module Fungsi
    ''' <summary>Report file that Edit_layout opens.</summary>
    Public Sumber As String

    ''' <summary>
    ''' Appends one row to the activity log (_LOG) with the user and the time: what was done
    ''' (Insert/Edit/Delete...), in which part, the key of the record, the amount and a note.
    ''' </summary>
    Public Sub LOG(ByVal Tindakan As String, ByVal Modul As String, ByVal No_Ref As String, ByVal Jumlah As Decimal, ByVal Keterangan As String)
        Try
            Using cn As SqlClient.SqlConnection = Koneksi_Baru()
                cn.Open()
                Dim cmd As New SqlClient.SqlCommand
                With cmd
                    .Connection = cn
                    .CommandText = "INSERT INTO _LOG (Tanggal,User_ID,Tindakan,Modul,No_Ref,Jumlah,Keterangan) VALUES (@Tanggal,@User_ID,@Tindakan,@Modul,@No_Ref,@Jumlah,@Keterangan)"
                    .Parameters.AddWithValue("@Tanggal", Now)
                    .Parameters.AddWithValue("@User_ID", If(User_ID, ""))
                    .Parameters.AddWithValue("@Tindakan", If(Tindakan, ""))
                    .Parameters.AddWithValue("@Modul", If(Modul, ""))
                    .Parameters.AddWithValue("@No_Ref", If(No_Ref, ""))
                    .Parameters.AddWithValue("@Jumlah", Jumlah)
                    .Parameters.AddWithValue("@Keterangan", If(Keterangan, ""))
                    .ExecuteNonQuery()
                End With
            End Using
        Catch ex As Exception
            MsgBox("Error LOG " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Queues a message in table SMS; the Telegram bot (SPTelegram) sends what is queued. Does
    ''' nothing while sending SMS is switched off in the settings.
    ''' </summary>
    Public Sub SMS(ByVal Phone As String, ByVal Content As String, ByVal TelegramID As String)
        If My.Settings.Send_SMS = False Then Exit Sub
        Try
            Using cn As SqlClient.SqlConnection = Koneksi_Baru()
                cn.Open()
                Dim cmd As New SqlClient.SqlCommand
                With cmd
                    .Connection = cn
                    .CommandText = "INSERT INTO SMS (Phone,Content,TelegramID) VALUES (@Phone,@Content,@TelegramID)"
                    .Parameters.AddWithValue("@Phone", If(Phone, ""))
                    .Parameters.AddWithValue("@Content", Left(If(Content, ""), 320))
                    .Parameters.AddWithValue("@TelegramID", If(TelegramID, ""))
                    .ExecuteNonQuery()
                End With
            End Using
        Catch ex As Exception
            MsgBox("Error SMS " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Function GetFirstDayOfMonth(ByVal Tanggal As Date) As Date
        Return New Date(Tanggal.Year, Tanggal.Month, 1)
    End Function

    Public Function GetLastDayOfMonth(ByVal Tanggal As Date) As Date
        Return New Date(Tanggal.Year, Tanggal.Month, Date.DaysInMonth(Tanggal.Year, Tanggal.Month))
    End Function

    ' A date as a Crystal DateTime(...) literal for a selection formula, the same whatever the
    ' machine's date format.
    Public Function CrDateTime(ByVal d As Date) As String
        Return "DateTime(" & d.ToString("yyyy, M, d", System.Globalization.CultureInfo.InvariantCulture) & ", 0, 0, 0)"
    End Function

    ''' <summary>
    ''' Logs every table of the loaded cryRpt on to the database with the connection settings.
    ''' The server and database come from the ODBC data source that CreateDSN.SQL writes.
    ''' </summary>
    Public Sub CrDBLogin()
        With crConnectionInfo
            .UserID = My.Settings.UserID
            .Password = My.Settings.Password
            .Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
        End With
        CrTables = cryRpt.Database.Tables
        For Each CrTable As CrystalDecisions.CrystalReports.Engine.Table In CrTables
            crtableLogoninfo = CrTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crtableLogoninfo)
        Next
        If My.Settings.Authentication = "SQL Server Authentication" Then
            cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
        End If
    End Sub

    ''' <summary>
    ''' The whole-rupiah part of an amount in Indonesian words, e.g. 1250000 gives
    ''' "Satu Juta Dua Ratus Lima Puluh Ribu". The caller appends " Rupiah".
    ''' </summary>
    Public Function Terbilang(ByVal Nilai As Decimal) As String
        Dim n As Decimal = Math.Truncate(Nilai)
        If n = 0 Then Return "Nol"
        If n < 0 Then Return "Minus " & Terbilang(-n)
        Dim Satuan() As String = {"", "Ribu", "Juta", "Milyar", "Triliun", "Kuadriliun"}
        Dim Hasil As String = ""
        Dim i As Integer = 0
        While n > 0
            Dim Grup As Integer = CInt(n Mod 1000)
            If Grup > 0 Then
                Dim Kata As String
                If i = 1 And Grup = 1 Then
                    Kata = "Seribu"
                Else
                    Kata = Ratusan(Grup) & " " & Satuan(i)
                End If
                Hasil = Kata.Trim & " " & Hasil
            End If
            n = Math.Truncate(n / 1000)
            i += 1
        End While
        Return Hasil.Trim
    End Function

    ''' <summary>Words for 1 to 999.</summary>
    Private Function Ratusan(ByVal n As Integer) As String
        Dim Angka() As String = {"", "Satu", "Dua", "Tiga", "Empat", "Lima", "Enam", "Tujuh", "Delapan", "Sembilan", "Sepuluh", "Sebelas"}
        Dim s As String = ""
        If n >= 100 Then
            s = If(n \ 100 = 1, "Seratus", Angka(n \ 100) & " Ratus")
            n = n Mod 100
        End If
        If n >= 20 Then
            s &= " " & Angka(n \ 10) & " Puluh"
            n = n Mod 10
            If n > 0 Then s &= " " & Angka(n)
        ElseIf n >= 12 Then
            s &= " " & Angka(n - 10) & " Belas"
        ElseIf n > 0 Then
            s &= " " & Angka(n)
        End If
        Return s.Trim
    End Function

    ''' <summary>Opens the report file Sumber in the program that edits it.</summary>
    Public Sub Edit_layout()
        Try
            Dim ps As New ProcessStartInfo(Sumber)
            ps.UseShellExecute = True
            ps.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(ps)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>Number text with thousands separators, e.g. "1500000" gives "1,500,000".</summary>
    Public Function FormatDecimal(ByVal Nilai As String) As String
        Return Format(CDec(Nilai), "###,##0.##")
    End Function

    ''' <summary>True when there is nothing to post (debit and credit both add up to zero).</summary>
    Public Function CONVB1(ByVal Debet As Double, ByVal Kredit As Double) As Boolean
        Return Debet + Kredit = 0
    End Function

    ''' <summary>Loads the cash accounts (CF=1) into dtAkunKas for the Kas combos.</summary>
    Public Sub SELECT_Akun_Startup()
        Try
            dtAkunKas = New DataTable
            DTCreate("SELECT KodeAkun, NamaAkun FROM Akun_Daftar WHERE CF=1 ORDER BY KodeAkun", dtAkunKas)
        Catch ex As Exception
            MsgBox("Error Read Akun Kas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Internet-banking password and PIN as kept in TBLNasabah: the number times 123456, as
    ''' SPTelegram checks it (Password = Val(PIN) * 123456).
    ''' </summary>
    Public Function Encrypt(ByVal Teks As String) As String
        Dim n As Long = Val(Teks)
        Return CStr(n * 123456)
    End Function

    Public Function Decrypt(ByVal Teks As Object) As String
        Dim n As Long = Val(CStr(Teks))
        Return CStr(n \ 123456)
    End Function

    ''' <summary>
    ''' Writes the first table of ds as an Excel XML spreadsheet (one sheet named SheetName,
    ''' column names in the first row).
    ''' </summary>
    Public Sub WriteXLSFile(ByVal Path As String, ByVal ds As DataSet, ByVal SheetName As String)
        Dim dt As DataTable = ds.Tables(0)
        Dim e As Func(Of Object, String) = Function(v) System.Security.SecurityElement.Escape(CStr(If(IsDBNull(v), "", v)))
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("<?xml version=""1.0""?>")
        sb.AppendLine("<?mso-application progid=""Excel.Sheet""?>")
        sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
        sb.AppendLine("<Worksheet ss:Name=""" & e(SheetName) & """><Table>")
        sb.Append("<Row>")
        For Each c As DataColumn In dt.Columns
            sb.Append("<Cell><Data ss:Type=""String"">" & e(c.ColumnName) & "</Data></Cell>")
        Next
        sb.AppendLine("</Row>")
        For Each r As DataRow In dt.Rows
            sb.Append("<Row>")
            For Each c As DataColumn In dt.Columns
                Dim v As Object = r(c)
                If Not IsDBNull(v) AndAlso (TypeOf v Is Decimal Or TypeOf v Is Double Or TypeOf v Is Integer Or TypeOf v Is Long Or TypeOf v Is Single Or TypeOf v Is Short) Then
                    sb.Append("<Cell><Data ss:Type=""Number"">" & Convert.ToString(v, Globalization.CultureInfo.InvariantCulture) & "</Data></Cell>")
                ElseIf TypeOf v Is Date Then
                    sb.Append("<Cell><Data ss:Type=""String"">" & Format(v, "yyyy-MM-dd HH:mm:ss") & "</Data></Cell>")
                Else
                    sb.Append("<Cell><Data ss:Type=""String"">" & e(v) & "</Data></Cell>")
                End If
            Next
            sb.AppendLine("</Row>")
        Next
        sb.AppendLine("</Table></Worksheet></Workbook>")
        IO.File.WriteAllText(Path, sb.ToString, System.Text.Encoding.UTF8)
    End Sub
End Module
