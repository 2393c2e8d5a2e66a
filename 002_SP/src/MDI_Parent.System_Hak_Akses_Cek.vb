' Loads company and board details from the database into shared fields, sets which menu items are
' enabled for the current access level, and runs startup checks on the database version and on
' monthly balance transfers for KRK and TBS accounts. Every database routine builds a command on
' CONN.Open and reads its rows through the shared Reader field, copying values into fields or menu
' states. Answers to prompts are kept in the shared Msg field, and the checks open forms such as
' DB_Upgrade or the balance-transfer forms as children of this window. Closing the window either
' cancels for a logout or offers a database backup, then ends the process, launching the updater
' first when ClosetoUpdate is set.
Imports System.Net
Imports System.Data.SqlClient

Partial Public Class MDI_Parent
    ''' <summary>
    ''' Fills Dalsatro, BH, Alamat and Telpon by column position 0 to 3, so the order of names in
    ''' the SELECT must stay in step with those indexes.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Unit),(Alamat),(Tlp),(Promo) FROM System"
        End With
        ' ExecuteReader sits inside the Try, so a failing query gives the "-" defaults. With no
        ' rows, the previous values are kept. With several rows, the last
        ' one wins.
        Try
            Reader = cmdSystem.ExecuteReader
            While Reader.Read
                Dalsatro = Reader.GetValue(0)
                BH = Reader.GetValue(1)
                Alamat = Reader.GetValue(2)
                Telpon = Reader.GetValue(3)
            End While
        Catch ex As Exception
            Dalsatro = "-"
            BH = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Columns are read by name, so TBL_Pengurus must have Lokasi, Ketua, Sekretaris, Bendahara,
    ''' Kredit and Simpanan. If one is missing, the Catch overwrites all six fields with "-",
    ''' including any already assigned from that row.
    ''' </summary>
    Public Sub GET_Pengurus()
        cmdSystem = New SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBL_Pengurus"
        End With
        ' Same rules as GET_System: a query failure gives the "-" defaults, no rows keeps old
        ' values, and the last row wins.
        Try
            Reader = cmdSystem.ExecuteReader
            While Reader.Read
                Lokasi = Reader.Item("Lokasi")
                Ketua = Reader.Item("Ketua")
                Sekretaris = Reader.Item("Sekretaris")
                Bendahara = Reader.Item("Bendahara")
                Kabag_Kredit = Reader.Item("Kredit")
                Kabag_Simpanan = Reader.Item("Simpanan")
            End While
        Catch ex As Exception
            Lokasi = "-"
            Ketua = "-"
            Sekretaris = "-"
            Bendahara = "-"
            Kabag_Kredit = "-"
            Kabag_Simpanan = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Sets each menu item's Enabled from one Hak_Akses row for the current level. Several items
    ''' follow one column, for example mnuNasabah and mnuWilayah both follow Nasabah. With no
    ''' matching row the menus keep their current state, and with several rows the last decides. A
    ''' value that cannot become Boolean stops the loop at that column, leaving earlier items
    ''' already set, and shows the error.
    ''' </summary>
    Public Sub Hak_Akses()
        Dim hCMD As New SqlCommand
        With hCMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Hak_Akses WHERE Level = @Level"
            ' If([Level], "") sends an empty string when Level is Nothing, so the parameter is
            ' never sent as a null.
            .Parameters.AddWithValue("@Level", If([Level], ""))
        End With
        Try
            Reader = hCMD.ExecuteReader()
            While Reader.Read
                mnuNasabah.Enabled = Reader.Item("Nasabah")
                mnuWilayah.Enabled = Reader.Item("Nasabah")
                mnuKreditBulanan.Enabled = Reader.Item("Kredit")
                mnuAlokasi.Enabled = Reader.Item("Kredit")
                mnuKelompok.Enabled = Reader.Item("Kredit")
                mnuTBS.Enabled = Reader.Item("TBS")
                mnuKolektor.Enabled = Reader.Item("Kolektor")
                mnuDeposito.Enabled = Reader.Item("Deposito")
                mnuTBJPerubahan.Enabled = Reader.Item("Deposito")
                mnuUser.Enabled = Reader.Item("Users")
                mnuWebUser.Enabled = Reader.Item("Users")
                mnuHakAkses.Enabled = Reader.Item("HakAkses")
                mnuPerusahaan.Enabled = Reader.Item("Perusahaan")
                mnuPengurus.Enabled = Reader.Item("Pengurus")
                mnuPB_Transaksi.Enabled = Reader.Item("PB_Transaksi")
                mnuPBPerpanjang.Enabled = Reader.Item("PB_Transaksi")
                mnuPB_TW.Enabled = Reader.Item("PB_TW")
                mnuPB_Penyesuaian.Enabled = Reader.Item("PB_Penyesuaian")
                mnuPBPerpanjang.Enabled = Reader.Item("PB_Transaksi")
                mnuTBS_Transaksi.Enabled = Reader.Item("TBS_Transaksi")
                mnuTBS_Bunga.Enabled = Reader.Item("TBS_Bunga")
                mnuTBS_Pindah.Enabled = Reader.Item("TBS_Bunga")
                mnuTBS_Tutup.Enabled = Reader.Item("TBS_Bunga")
                mnuTBJ_Transaksi.Enabled = Reader.Item("TBJ_Transaksi")
                mnuTBJ_Bunga.Enabled = Reader.Item("TBJ_Bunga")
                mnuTBJ_Bunga_List.Enabled = Reader.Item("TBJ_Bunga_List")
                mnuTBJPerpanjang.Enabled = Reader.Item("TBJ_Transaksi")
                mnuBKM.Enabled = Reader.Item("BKM")
                mnuBKK.Enabled = Reader.Item("BKK")
                mnuMUT.Enabled = Reader.Item("MUT")
                mnuNonKas.Enabled = Reader.Item("NonKas")
                mnuAkuntansiTrx.Enabled = Reader.Item("NonKas")
                ' Here only the drop-down is switched, so the top item itself stays clickable
                ' while its sub-items follow LPB_Nasabah; the same holds for the other DropDown
                ' lines.
                mnuPiutangLap.DropDown.Enabled = Reader.Item("LPB_Nasabah")
                mnuTabunganLap.DropDown.Enabled = Reader.Item("LTBS_Nasabah")
                mnuDepositoLap.DropDown.Enabled = Reader.Item("LTBJ_Nasabah")
                mnuLAJUM.Enabled = Reader.Item("LAJUM")
                mnuLABB.Enabled = Reader.Item("LABB")
                mnuLAKeuangan.Enabled = Reader.Item("LAKeuangan")
                mnuLAKeuangan.DropDown.Enabled = Reader.Item("LAKeuangan")
                mnuPencarian.Enabled = Reader.Item("Pencarian")
                mnuAccountList.Enabled = Reader.Item("AccountList")
                mnuSaldoAwal.Enabled = Reader.Item("SaldoAwal")
                mnuAutoJurnal.Enabled = Reader.Item("AutoJurnal")
                mnuTutupBuku.Enabled = Reader.Item("TutupBuku")
                mnuBatalTutupBuku.Enabled = Reader.Item("BatalTutupBuku")
                mnuSetting.Enabled = Reader.Item("Setting")
                mnuServerSetting.Enabled = Reader.Item("ServerSetting")
                mnuMaintenance.Enabled = Reader.Item("Maintenance")
                mnuCrossCek.Enabled = Reader.Item("LAKeuangan")
                mnuSetupLK.Enabled = Reader.Item("LAKeuangan")
                mnuSetupKlasifikasi.Enabled = Reader.Item("LAKeuangan")
                mnuKRK.Enabled = Reader.Item("KRK")
                mnuKRKTrx.Enabled = Reader.Item("KRK_Transaksi")
                mnuKRKBunga.Enabled = Reader.Item("KRK_Bunga")
                mnuKRKPindah.Enabled = Reader.Item("KRK_Pindah")
                mnuKRKPerpanjang.Enabled = Reader.Item("KRK_Transaksi")
                mnuLKRK.DropDown.Enabled = Reader.Item("LKRK")
                mnuCALDATRO.Enabled = Reader.Item("CALDATRO")
                mnuJenisCALDATRO.Enabled = Reader.Item("CALDATRO")
                mnuCALDATROTabel.Enabled = Reader.Item("CALDATRO")
                mnuCALDATROPerpanjang.Enabled = Reader.Item("CALDATRO_Transaksi")
                mnuCALDATROTrx.Enabled = Reader.Item("CALDATRO_Transaksi")
                mnuCALDATROBunga.Enabled = Reader.Item("CALDATRO_Bunga")
                mnuLTBB.DropDown.Enabled = Reader.Item("LTBB")

                ' EditBunga and Editing are fields, not menu flags, taken from the same row, so
                ' they also keep old values when no row matches.
                EditBunga = Reader.Item("Edit_Bunga")
                Editing = Reader.Item("Editing")
            End While
        Catch ex As Exception
            ' The message is prefixed with the current method's name, here Hak_Akses, to show
            ' where the failure came from.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub NasabahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNasabah.Click
        With Nasabah_List
            ' In any Mode other than "Basic" the list opens as a child inside this window; in
            ' "Basic" mode it opens as its own top-level window.
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Tries the image path from settings first, then Gambar\Background.jpg under the startup
    ''' folder. "Stretch" and "Center" map exactly and any other Layout value gives Tile. If both
    ''' loads fail, the error is swallowed and the current background stays.
    ''' </summary>
    Public Sub Change_Image()
        Try
            BackgroundImage = Image.FromFile(My.Settings.BckImage)
            Select Case My.Settings.Layout
                Case "Stretch" : BackgroundImageLayout = ImageLayout.Stretch
                Case "Center" : BackgroundImageLayout = ImageLayout.Center
                Case Else : BackgroundImageLayout = ImageLayout.Tile
            End Select
        Catch ex As Exception
            Try
                BackgroundImage = Image.FromFile(Application.StartupPath & "\Gambar\Background.jpg")
                Select Case My.Settings.Layout
                    Case "Stretch" : BackgroundImageLayout = ImageLayout.Stretch
                    Case "Center" : BackgroundImageLayout = ImageLayout.Center
                    Case Else : BackgroundImageLayout = ImageLayout.Tile
                End Select
            Catch ex1 As Exception
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Compares DBVer from the Ver table with AppVer. An older database offers the upgrade form, a
    ''' newer one fetches an update link and ends the application, and equal versions do nothing. A
    ''' failed read shows the error and skips the comparison.
    ''' </summary>
    Public Sub CEK_VER()
        Dim VCMD As New SqlCommand
        With VCMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM Ver"
        End With
        Try
            Reader = VCMD.ExecuteReader()
            While Reader.Read
                ' With several rows the last one wins, and with no rows DBVer keeps its previous
                ' value.
                DBVer = Reader.Item("DB_Ver").ToString
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If DBVer < AppVer Then
            Msg = MsgBox("Versi Aplikasi Lebih Besar Dari Versi Database. Upgrade Database Sekarang?", MsgBoxStyle.YesNo)
            If Msg = MsgBoxResult.Yes Then
                With DB_Upgrade
                    .MdiParent = Me
                    .Show()
                    .Focus()
                    ' PerformClick starts the upgrade at once, as though the user had pressed the
                    ' form's start button.
                    .StartButton.PerformClick()
                End With
            End If
        ElseIf DBVer > AppVer Then
            MsgBox("Versi Database Lebih besar Dari Versi Aplikasi. Silahkan Update Applikasi Sebelum Melanjutkan.", MsgBoxStyle.Critical)
            Me.Cursor = Cursors.WaitCursor
            Try
                Const mark As String = """"
                Dim client As New WebClient
                client.Headers.Add("User-Agent", "SP-LPD")
                Dim json As String = client.DownloadString("https://updates.example/api/updater/SPLPD")
                Dim link As String = ""
                ' TOKEN is the 8-character text "link":" with its quotes. For {"link":"abc"} the
                ' token is found at 1, so index1 is 9, the next quote is at 12, and Substring(9,
                ' 3) gives abc.
                Dim TOKEN = mark & "link" & mark & ":" & mark
                Dim index As Integer = json.IndexOf(TOKEN)
                ' The test is index > 0, so a token at position 0 is not found; link then stays
                ' empty and the URI check below reports the error.
                If index > 0 Then
                    Dim index1 As Integer = index + TOKEN.Length
                    ' If no closing quote follows, index2 is -1, so Substring gets a negative
                    ' length and throws, which the Catch reports as a connection problem.
                    Dim index2 As Integer = json.IndexOf(mark, index1)
                    link = json.Substring(index1, index2 - index1)
                End If
                Dim target As Uri = Nothing
                ' Only an absolute http or https address is passed to Process.Start, which opens
                ' it with the system's default handler.
                If Uri.TryCreate(link, UriKind.Absolute, target) AndAlso (target.Scheme = Uri.UriSchemeHttps OrElse target.Scheme = Uri.UriSchemeHttp) Then
                    Process.Start(target.AbsoluteUri)
                Else
                    MsgBox("Error Checking Update. Please Check Your Internet Connection", MsgBoxStyle.Information)
                End If
            Catch ex As Exception
                MsgBox("Error Checking Update. Please Check Your Internet Connection", MsgBoxStyle.Information)
            End Try
            ' After the cursor is restored, End stops the whole application whether or not the
            ' link opened, so work never continues against a newer database.
            Me.Cursor = Cursors.Default
            End
        End If
    End Sub

    ''' <summary>
    ''' Offers the KRK balance transfer when some account was opened before the start of this month
    ''' and no 'Pemindahan Saldo' transaction exists between the dates that GetFirstDayOfMonth and
    ''' GetLastDayOfMonth give for today.
    ''' </summary>
    Public Sub CEK_KRK()
        Dim CKCMD As New SqlCommand
        Dim BulanLalu As Boolean
        Dim PLalu As Boolean
        With CKCMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM KRK_Nasabah WHERE Tgl_Buka<@Dari"
            .Parameters.AddWithValue("@Dari", GetFirstDayOfMonth(Date.Today.Date))
            Try
                Reader = .ExecuteReader()
                If Reader.Read Then
                    BulanLalu = True
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        ' The same command object is reused, so @Dari from the first query is still attached and
        ' only @Sampai has to be added.
        With CKCMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM KRK_Transaksi WHERE Keterangan='Pemindahan Saldo' AND Tgl_Trx Between @Dari AND @Sampai"
            .Parameters.AddWithValue("@Sampai", GetLastDayOfMonth(Date.Today.Date))
            Try
                Reader = .ExecuteReader()
                If Reader.Read Then
                    PLalu = True
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        ' If the first query fails, BulanLalu stays False and no prompt appears. If only the
        ' second fails, PLalu stays False, so the prompt appears even if a transfer exists.
        If BulanLalu = True And PLalu = False Then
            Msg = MsgBox("Pindahkan Saldo Rekening Koran Bulan Lalu?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                With KRK_Pemindahan_Saldo
                    .MdiParent = Me
                    .Show() : .Focus()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike CEK_KRK, the first check here only asks whether any active TBS account exists, with
    ''' no date filter, and that result is what BulanLalu holds.
    ''' </summary>
    Public Sub CEK_TBS()
        Dim CKCMD As New SqlCommand
        Dim BulanLalu As Boolean
        Dim PLalu As Boolean
        With CKCMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Nasabah WHERE Aktif=1"
            Try
                Reader = .ExecuteReader()
                If Reader.Read Then
                    BulanLalu = True
                End If
            Catch ex As Exception
                MsgBox("ERROR READ TBS " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        With CKCMD
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Transaksi WHERE Kode_Trx='1002' AND Tgl_Trx Between @Dari AND @Sampai"
            ' Both date parameters are added here because the first query used none.
            .Parameters.AddWithValue("@Dari", GetFirstDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Sampai", GetLastDayOfMonth(Date.Today.Date))
            Try
                Reader = .ExecuteReader()
                If Reader.Read Then
                    PLalu = True
                End If
            Catch ex As Exception
                MsgBox("ERROR READ TBS Transaksi " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
        If BulanLalu = True And PLalu = False Then
            Msg = MsgBox("Pindahkan Saldo Tabungan Sukarela Bulan Lalu?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                With TBS_Pemindahan_Saldo
                    .MdiParent = Me
                    .Show() : .Focus()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' A close triggered by logout is cancelled once and the flag is reset, so the next close goes
    ''' on to the backup prompt.
    ''' </summary>
    Private Sub MDI_Parent_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Logout = True Then
            e.Cancel = True
            Logout = False
        Else
            Dim Kata1 As String
            Dim Kata As String
            ' Replace removes every ".Bak" and one is appended, so "data.Bak" and "data" both
            ' become "data.Bak". The match is case-sensitive, so "data.bak" becomes
            ' "data.bak.Bak".
            Kata1 = My.Settings.Backup.Replace(".Bak", "")
            Kata = Kata1 & ".Bak"
            ' OkCancel (1) plus AbortRetryIgnore (2) adds up to 3, the YesNoCancel button set,
            ' which is why the answer is tested against vbYes, vbNo and vbCancel.
            Msg = MsgBox("Backup Database ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore)
            ' The previous backup file is deleted only when Yes was chosen.
            If Msg = vbYes AndAlso My.Computer.FileSystem.FileExists(Kata) Then
                My.Computer.FileSystem.DeleteFile(Kata)
            End If
            If Msg = vbYes Then
                ' If the backup throws, the error is ignored and End is not reached, so the form
                ' closes normally and the updater is not started.
                Try
                    ' The database name and path are joined into the statement. WITH FORMAT writes
                    ' the backup file afresh rather than adding to an existing backup set.
                    Query("BACKUP Database " & My.Settings.DBName & " TO DISK='" & Kata & "' WITH FORMAT")
                    If ClosetoUpdate = True Then
                        Process.Start(Application.StartupPath & "\SP-LPD Update.exe", "")
                        End
                    Else
                        End
                    End If
                Catch ex As Exception
                End Try
            ElseIf Msg = vbNo Then
                If ClosetoUpdate = True Then
                    Process.Start(Application.StartupPath & "\SP-LPD Update.exe", "")
                    End
                Else
                    End
                End If
            ElseIf Msg = vbCancel Then
                ' Cancel, which the dialog also returns when it is dismissed with Escape or its
                ' close box, keeps the window open.
                e.Cancel = True
            End If
        End If
    End Sub

End Class
