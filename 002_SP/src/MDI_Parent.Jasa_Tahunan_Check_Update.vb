' Event handlers for the main MDI window's menus, footer and update check, plus two SQL routines
' that clear and refill the Anggota_Jasa_Tahunan rows for the shared Tahun value. Most menu
' handlers open a default form instance and make it an MDI child of this window unless the shared
' Mode is "Basic", in which case the form opens as a separate top-level window. Report entries
' first set the shared ReportType, then show a report form that several entries reuse. The update
' check downloads a small JSON text and pulls the lattest, link and note values out by plain
' string search, then compares lattest with AppVer. BackgroundWorker does this silently into
' fields, while the menu command does it on the UI thread and tells the user the result; accepting
' a newer version opens Update_Downloader and starts its download. Two timers keep the footer's
' date, clock and rotating caption current.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System
Imports System.IO
Partial Public Class MDI_Parent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes every Anggota_Jasa_Tahunan row whose Tahun equals the shared Tahun, taking its
    ''' connection from CONN.Open; calling this before COPY_Jasa_Tahunan for the same Tahun lets a
    ''' repeated copy replace that year's rows rather than insert them a second time.
    ''' </summary>
    Public Sub DELETE_Jasa_Tahunan()
        Dim CMDD As New SqlCommand
        With CMDD
            .Connection = CONN.Open
            ' Tahun is bound as a parameter, so the year value is passed separately from the SQL
            ' text.
            .Parameters.AddWithValue("@Tahun", Tahun)
            .CommandText = "DELETE FROM Anggota_Jasa_Tahunan Where Tahun=@Tahun"
            .ExecuteNonQuery()
        End With
    End Sub

    Public Sub COPY_Jasa_Tahunan()
        Dim CMDD As New SqlCommand
        With CMDD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Tahun", Tahun)
            ' A single INSERT ... SELECT copies all source rows in one statement; if the source is
            ' empty, no rows are inserted and the statement still succeeds.
            .CommandText = "Insert Into Anggota_Jasa_Tahunan (Tahun,NoAnggota,Bunga,Denda,Jumlah)SELECT @Tahun,([Anggota_Jasa_Tahunan_Q].[NoAnggota]),([Anggota_Jasa_Tahunan_Q].[Bunga]),([Anggota_Jasa_Tahunan_Q].[Denda]),([Anggota_Jasa_Tahunan_Q].[Jumlah]) FROM Anggota_Jasa_Tahunan_Q"
            .ExecuteNonQuery()
        End With
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' As in most handlers here, the form becomes an MDI child only when Mode is not "Basic"; in
    ''' Basic mode it opens as its own top-level window.
    ''' </summary>
    Private Sub AktivaTetapToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AktivaTetapToolStripMenuItem.Click
        With Aktiva_List
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Passes the address held in My.Settings.Web to the shell, which opens it with the system's
    ''' default handler; a missing setting becomes an empty string first.
    ''' </summary>
    Private Sub footerWeb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles footerWeb.Click
        Dim Web As String = My.Settings.Web
        If Web Is Nothing Then
            Web = ""
        End If
        If Web Is Nothing Then
            Web = ""
        End If
        Process.Start(Web)
    End Sub

    ''' <summary>
    ''' Only a Yes answer opens PB_Angsuran_List. The list is refreshed before its print-all command
    ''' runs, so the printout is built from freshly loaded data.
    ''' </summary>
    Private Sub SemuaNasabahToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SemuaNasabahToolStripMenuItem.Click
        Msg = MsgBox("Laporan Penerimaan Angsuran Dapat Dicetak Pada Daftar Transaksi Penerimaan Angsuran. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With PB_Angsuran_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnRefresh.PerformClick()
                .mnuPrintAll.PerformClick()
            End With
        End If
    End Sub

    Private Sub PerNasabahToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerNasabahToolStripMenuItem.Click
        With PB_Angsuran_Per_Nasabah
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' After a Yes, TBS_Transaksi_List is shown and its print button is clicked straight away, with
    ''' no refresh first, unlike the PB_Angsuran_List path above.
    ''' </summary>
    Private Sub SemuaNasabahToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SemuaNasabahToolStripMenuItem1.Click
        Msg = MsgBox("Laporan Transaksi Tabungan Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With TBS_Transaksi_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub PerNasabahToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerNasabahToolStripMenuItem1.Click
        With TBS_Transaksi_Per_Nasabah
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenyesuaianDataNasabahLamaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPB_Penyesuaian.Click
        With PB_Penyesuaian_List
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarPenarikanDepositoOtomatisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTBJ_Bunga_List.Click
        With TBJ_Auto_Bunga_List
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub


    ''' <summary>
    ''' On each tick the footer shows the full weekday name followed by day-month-year, and the
    ''' clock shows the date and time to the second.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        FooterDate.Text = Format(Date.Today.Date, "dddd dd-MM-yyyy")
        ' "HH" is a 24-hour clock, so 14:05:09 shows as 14:05:09.
        footerTime.Text = Format(Now, "dd-MM-yyyy HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Moves the footer caption one step through six fixed texts on each tick and wraps from the
    ''' last back to the first. A caption that matches none of the six is left unchanged, so the
    ''' rotation only advances while the caption holds one of them.
    ''' </summary>
    Private Sub Timer_Foot_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_Foot.Tick
        If FooterCopyRight.Text = "Contoso Tech" Then
            FooterCopyRight.Text = "Contoso Software"
        ElseIf FooterCopyRight.Text = "Contoso Software" Then
            FooterCopyRight.Text = "Jl. Contoh 1, Kota Contoh"
        ElseIf FooterCopyRight.Text = "Jl. Contoh 1, Kota Contoh" Then
            FooterCopyRight.Text = "Copyright © Contoso Software 2011"
        ElseIf FooterCopyRight.Text = "Copyright © Contoso Software 2011" Then
            FooterCopyRight.Text = "Computer Software For Integrated Business System"
        ElseIf FooterCopyRight.Text = "Computer Software For Integrated Business System" Then
            FooterCopyRight.Text = "Jane Doe"
        ElseIf FooterCopyRight.Text = "Jane Doe" Then
            FooterCopyRight.Text = "Contoso Tech"
        End If
    End Sub

    Private Sub mnuDatabaseMaintenance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMaintenance.Click
        With DB_Maintenance
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Server.Status is set to "Setting" before the form is shown, so any code in Server that reads
    ''' it while showing already sees that value.
    ''' </summary>
    Private Sub ServerSettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuServerSetting.Click
        With Server
            .Status = "Setting"
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Hlp.HelpNamespace gets the startup folder with "\bin" replaced by "\Help", so
    ''' "...\bin\Debug" becomes "...\Help\Debug\Help.chm". ShowHelp itself opens Help.chm in a Help
    ''' folder directly under the startup folder.
    ''' </summary>
    Private Sub BantuanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BantuanToolStripMenuItem.Click
        Dim strPath As String
        Dim Path As String = System.Windows.Forms.Application.StartupPath.ToString
        strPath = Replace(Path, "\bin", "\Help") & "\Help.chm"
        Hlp.HelpNamespace = strPath
        Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath & "\Help\Help.chm")
    End Sub

    ''' <summary>
    ''' Hides this window instead of closing it, so it stays alive, and shows Menu_Utama. Setting
    ''' Mode to "Basic" makes later menu handlers that check Mode open their forms as separate
    ''' windows instead of MDI children.
    ''' </summary>
    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        Hide()
        Menu_Utama.Show()
        Mode = "Basic"
    End Sub

    Private Sub PerUserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerUserToolStripMenuItem.Click
        With PB_Angsuran_Per_User
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerUserToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerUserToolStripMenuItem1.Click
        With TBS_Transaksi_Per_User
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarAnggotaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ReportType is set before Reports_General is shown; several menu entries reuse that
        ' report form, and this string is what differs between them.
        ReportType = "Daftar Anggota"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Presets the date range from GetFirstDayOfMonth of today through today before showing the
    ''' form, then clicks preview so the report opens already filled for the current month to date.
    ''' </summary>
    Private Sub SimpananAnggotaToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "Simpanan Anggota"
        With Reports_WithDate
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
            .dtSampai.Value = Date.Today.Date
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Source is assigned before Show, so the per-Kolektor form has its label for this menu entry
    ''' by the time it appears.
    ''' </summary>
    Private Sub PerKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerKolektorToolStripMenuItem.Click
        With TBS_Transaksi_Per_Kolektor
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Source = "Transaksi Tabungan Per Kolektor"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The message box is modal, so the user reads the prompt before Find_Kolektor appears. Status
    ''' "Daftar Nasabah" is set first to mark which listing the chosen Kolektor is for.
    ''' </summary>
    Private Sub DaftarNasabahPerKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLTBS_NasabahKolektor.Click
        MsgBox("Silahkan Pilih Kolektor", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        With Find_Kolektor
            .Status = "Daftar Nasabah"
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Unlike most handlers here, Pengurus is always made an MDI child, whatever Mode is.
    ''' </summary>
    Private Sub mnuPengurus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPengurus.Click
        With Pengurus
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HakAksesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHakAkses.Click
        With Hak_AksesFrm
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The Jaminan and Tunggakan reports all reuse Reports_General; only the ReportType string set
    ''' first differs between these handlers.
    ''' </summary>
    Private Sub mnuLPB_Nasabah_Jaminan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_Nasabah_Jaminan.Click
        ReportType = "PB Daftar Jaminan"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuTunggakanByNoRek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTunggakanByNoRek.Click
        ReportType = "PB Tunggakan By No_Rek"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuTunggakanByLama_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTunggakanByLama.Click
        ReportType = "PB Tunggakan By Lama"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuTunggakanByJumlah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTunggakanByJumlah.Click
        ReportType = "PB Tunggakan By Jumlah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuWebUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWebUser.Click
        With Users_Web
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Both TBJ entries reuse Reports_WithDate with a different ReportType. These always make the
    ''' form an MDI child and do not preset dates, unlike the "Simpanan Anggota" path.
    ''' </summary>
    Private Sub PenerimaanDepositoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PenerimaanDepositoToolStripMenuItem.Click
        ReportType = "TBJ Penerimaan"
        With Reports_WithDate
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenarikanDepositoToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenarikanDepositoToolStripMenuItem.Click
        ReportType = "TBJ Penarikan"
        With Reports_WithDate
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Joins the OS major and minor version numbers into one string and compares it numerically
    ''' with 61. Version 6.1 gives "61", which is not greater, so osk.exe starts; 6.2 gives "62" and
    ''' 10.0 gives "100", both greater, so TabTip.exe starts from its fixed path. A failed start
    ''' shows the method name and the error.
    ''' </summary>
    Private Sub OSKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OSKToolStripMenuItem.Click
        Try
            If Environment.OSVersion.Version.Major.ToString & Environment.OSVersion.Version.Minor.ToString > 61 Then
                Process.Start("C:\Program Files\Common Files\Microsoft Shared\ink\TabTip.exe")
            Else
                Process.Start("osk.exe")
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread: downloads the updater JSON as text and copies the lattest, link
    ''' and note values into the Lattest, Link and Note fields for RunWorkerCompleted to read. Any
    ''' failure is swallowed and leaves those fields as they were, so a background check never shows
    ''' an error.
    ''' </summary>
    Private Sub BackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker.DoWork
        ' q holds a single double-quote character, used to build search keys such as "lattest":"
        ' with the quotes included.
        Dim q As String = """"
        Try
            Dim vClient As New System.Net.WebClient
            vClient.Headers.Add("User-Agent", "SP-LPD")
            Dim vJson As String = vClient.DownloadString("https://updates.example/api/updater/SPLPD")
            Dim k_lattest As String = q & "lattest" & q & ":" & q
            ' For the text {"lattest":"2.5",...} the 11-character key is found at index 1, so the
            ' value starts at 12 and runs to the next quote at 15, giving "2.5". A result of -1
            ' (key absent) or 0 skips the field; a JSON object that begins with { cannot put the
            ' key at 0.
            Dim f_v_lattest As Integer = vJson.IndexOf(k_lattest)
            If f_v_lattest > 0 Then
                Dim v_start As Integer = f_v_lattest + k_lattest.Length
                ' Each value is read up to the next double quote, so a value must not itself
                ' contain one.
                Dim v_end As Integer = vJson.IndexOf(q, v_start)
                Me.Lattest = vJson.Substring(v_start, v_end - v_start)
            End If
            Dim k_link As String = q & "link" & q & ":" & q
            Dim f_v_link As Integer = vJson.IndexOf(k_link)
            If f_v_link > 0 Then
                Dim v_start As Integer = f_v_link + k_link.Length
                Dim v_end As Integer = vJson.IndexOf(q, v_start)
                Me.Link = vJson.Substring(v_start, v_end - v_start)
            End If
            Dim k_note As String = q & "note" & q & ":" & q
            Dim f_v_note As Integer = vJson.IndexOf(k_note)
            If f_v_note > 0 Then
                Dim v_start As Integer = f_v_note + k_note.Length
                Dim v_end As Integer = vJson.IndexOf(q, v_start)
                Me.Note = vJson.Substring(v_start, v_end - v_start)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Back on the UI thread after DoWork, this offers the update only when Lattest, read as a
    ''' number, is above AppVer. For example, "2.5" beats 2.4 but "2.4" does not; otherwise nothing
    ''' is shown.
    ''' </summary>
    Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        If CDbl(Lattest) > AppVer Then
            With Dialog_Updater
                .lblVersi.Text = "Versi " & Lattest & " Tersedia. Update Sekarang?"
                .RTB.AppendText(Note)
                ' ShowDialog blocks until the dialog closes, so DialogResult is read only after
                ' the user has answered.
                .ShowDialog()
            End With
            If My.Forms.Dialog_Updater.DialogResult = Windows.Forms.DialogResult.OK Then
                With Update_Downloader
                    ' FileURL is set before the download button is clicked, because the click
                    ' starts the download from whatever FileURL holds at that moment.
                    .FileURL = Link.Replace("open?id", "uc?export=download&id")
                    .MdiParent = Me
                    .Show()
                    .Focus()
                    .btnDownload.PerformClick()
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' Manual form of the update check: the same download and string search as
    ''' BackgroundWorker_DoWork, but into locals, on the UI thread, under a wait cursor, and with
    ''' the outcome reported either way. If lattest is absent, v_lattest stays empty, CDbl fails,
    ''' and the catch shows the connection message; the cursor is restored after the Try in every
    ''' case.
    ''' </summary>
    Private Sub CheckUpdateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckUpdateToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        Dim q As String = """"
        Try
            Dim vClient As New System.Net.WebClient
            vClient.Headers.Add("User-Agent", "SP-LPD")
            Dim vJson As String = vClient.DownloadString("https://updates.example/api/updater/SPLPD")
            Dim v_link As String = ""
            Dim k_link As String = q & "link" & q & ":" & q
            Dim f_v_link As Integer = vJson.IndexOf(k_link)
            If f_v_link > 0 Then
                Dim v_start As Integer = f_v_link + k_link.Length
                Dim v_end As Integer = vJson.IndexOf(q, v_start)
                v_link = vJson.Substring(v_start, v_end - v_start)
            End If
            Dim v_lattest As String = ""
            Dim k_lattest As String = q & "lattest" & q & ":" & q
            Dim f_v_lattest As Integer = vJson.IndexOf(k_lattest)
            If f_v_lattest > 0 Then
                Dim v_start As Integer = f_v_lattest + k_lattest.Length
                Dim v_end As Integer = vJson.IndexOf(q, v_start)
                v_lattest = vJson.Substring(v_start, v_end - v_start)
            End If
            Dim v_note As String = ""
            Dim k_note As String = q & "note" & q & ":" & q
            Dim f_v_note As Integer = vJson.IndexOf(k_note)
            If f_v_note > 0 Then
                Dim v_start As Integer = f_v_note + k_note.Length
                Dim v_end As Integer = vJson.IndexOf(q, v_start)
                v_note = vJson.Substring(v_start, v_end - v_start)
            End If
            ' Only a strictly higher version offers the update; an equal version reports that the
            ' newest one is already installed.
            If CDbl(v_lattest) > AppVer Then
                With Dialog_Updater
                    .lblVersi.Text = "Versi " & v_lattest & " Tersedia. Update Sekarang?"
                    .RTB.AppendText(v_note)
                    .ShowDialog()
                End With
                If My.Forms.Dialog_Updater.DialogResult = Windows.Forms.DialogResult.OK Then
                    With Update_Downloader
                        .FileURL = v_link.Replace("open?id", "uc?export=download&id")
                        .MdiParent = Me
                        .Show()
                        .Focus()
                        .btnDownload.PerformClick()
                    End With
                End If
            Else
                MsgBox("Anda Sudah Memiliki Versi Terbaru", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("Error Checking Update. Please Check Your Internet Connection", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The CALDATRO setup, list and transaction forms opened here and in the next two handlers are
    ''' always MDI children, regardless of Mode.
    ''' </summary>
    Private Sub JenisTabunganBerjangkaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuJenisCALDATRO.Click
        With CALDATRO_Jenis
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TabunganBerjangkaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCALDATRO.Click
        With CALDATRO_Nasabah_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuCALDATRO_Transaksi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCALDATROTrx.Click
        With CALDATRO_Transaksi_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuCALDATROPindahSaldo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With CALDATRO_Pemindahan_Saldo
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Guards the monthly "Bunga" run: it looks in CALDATRO_Transaksi for the label built from
    ''' "Bunga T.Berjangka Bulan " and the current month as "MMM yy". If any row already has that
    ''' label, the transaction list is shown filtered to "Bunga"; otherwise CALDATRO_Bunga opens.
    ''' </summary>
    Private Sub mnuCALDATRO_Bunga_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCALDATROBunga.Click
        Dim CMDD As New SqlCommand
        With CMDD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Keterangan", "Bunga T.Berjangka Bulan " & Format(Date.Today.Date, "MMM yy"))
            .CommandText = "SELECT * FROM CALDATRO_Transaksi WHERE Keterangan=@Keterangan"
            ' Any error from the query opens neither form and shows a message.
            Try
                Reader = .ExecuteReader
                ' Only whether any row exists matters. The reader is closed at once, before any
                ' form is shown.
                Dim Ada As Boolean = Reader.HasRows
                Reader.Close()
                If Ada Then
                    MsgBox("Transaksi Bunga Tabungan Berjangka Bulan " & Format(Date.Today.Date, "MMM yy") & " Sudah Ada.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                    With CALDATRO_Transaksi_List
                        .Status_Transaksi = "Bunga"
                        If Mode <> "Basic" Then
                            .MdiParent = Me
                        End If
                        .Show()
                        .Focus()
                        .btnRefresh.PerformClick()
                    End With
                Else
                    With CALDATRO_Bunga
                        If Mode <> "Basic" Then
                            .MdiParent = Me
                        End If
                        ' Save is enabled and Cancel disabled on every opening, which puts
                        ' CALDATRO_Bunga in its ready-to-save state even if an earlier visit left
                        ' the buttons otherwise.
                        .btnSimpan.Enabled = True
                        .btnCancel.Enabled = False
                        .Show()
                        .Focus()
                    End With
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Sets the shared Logout flag before closing and disposing this window, then clears the user
    ''' and password boxes on Login and shows it with the cursor in the user box.
    ''' </summary>
    Private Sub btnLogout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        Logout = True
        Close()
        Me.Dispose()
        With Login
            .txtUser.Text = ""
            .txtPassword.Text = ""
            .Show()
            .txtUser.Select()
        End With
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        With CALDATRO_Transaksi_Per_Kolektor
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ReportType = "CALDATRO Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Reuses the Find_Kolektor picker from the Daftar Nasabah entry, with Status "CALDATRO
    ''' Nasabah" set first to mark which listing the chosen Kolektor is for.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        MsgBox("Silahkan Pilih Kolektor", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        With Find_Kolektor
            .Status = "CALDATRO Nasabah"
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' After a Yes, CALDATRO_Transaksi_List is shown and printed at once, with no refresh in
    ''' between.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Msg = MsgBox("Laporan Transaksi Tabungan Berjangka Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With CALDATRO_Transaksi_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        With CALDATRO_Transaksi_Per_Nasabah
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        With CALDATRO_Transaksi_Per_User
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Sets Status_Transaksi to "Bunga" before showing the list, then refreshes before printing, so
    ''' the printout covers the "Bunga" transactions just loaded.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        Msg = MsgBox("Laporan Beban Bunga Bulanan Dapat Dicetak Pada Transaksi Bunga Bulanan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With CALDATRO_Transaksi_List
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Administrasi_Kredit and KRK_Nasabah_List are always made MDI children, ignoring Mode.
    ''' </summary>
    Private Sub AdministrasiKreditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdministrasiKreditToolStripMenuItem.Click
        With Administrasi_Kredit
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub KreditRekeningKoranToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKRK.Click
        With KRK_Nasabah_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' PB_Nasabah_List follows the usual rule: it becomes an MDI child unless Mode is "Basic".
    ''' </summary>
    Private Sub KreditBulananToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKreditBulanan.Click
        With PB_Nasabah_List
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
End Class
