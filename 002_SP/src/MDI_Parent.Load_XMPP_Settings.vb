' Runs startup for the main MDI window and handles its menus, its XMPP status link and a monthly
' share snapshot. The Load handler turns on double buffering for the MDI client area and loads
' account codes and shared settings from the database into public fields and My.Settings. It then
' applies colours and footer text, hides menus according to settings, and may start the XMPP
' login. The XMPP link is run by timers: XMPP_Connect opens a fresh connection and starts
' TimerConnect, which checks the session after ten ticks and then either starts TimerConnection to
' watch it or schedules a one-shot 3-second retry. Most other handlers show a shared default form
' instance, setting shared variables such as List_Type, Jurnal_Type or ReportType before showing
' it.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileSystem
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.IO.StringReader
Imports System.Reflection
Imports Scripting
Imports agsXMPP.protocol.client
Imports agsXMPP.XmppConnection
Imports agsXMPP

Partial Public Class MDI_Parent
    Inherits System.Windows.Forms.Form

    Private Sub MDI_Parent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetStyle is protected on Control, so reflection is used to call it on the MdiClient. It
        ' turns on OptimizedDoubleBuffer for the area that hosts the child forms.
        For Each C As Control In Me.Controls
            If TypeOf C Is MdiClient Then
                Dim mi As MethodInfo = DirectCast(C, MdiClient).[GetType]().GetMethod("SetStyle", BindingFlags.NonPublic Or BindingFlags.Instance)
                mi.Invoke(DirectCast(C, MdiClient), New Object() {ControlStyles.OptimizedDoubleBuffer, True})
            End If
        Next
        ' The settings tables are read before any menu or colour is applied, because the code
        ' below reads My.Settings values that Read_My_Setting overwrites from My_Setting.
        Read_Setting()
        Read_My_Setting()
        GET_System()
        GET_Pengurus()
        ' Read_Setting is called a second time after GET_System and GET_Pengurus, so the account
        ' fields keep the values from this later read.
        Read_Setting()
        FooterLicence.Text = Dalsatro
        FooterCopyRight.Text = "Contoso Software"
        FooterUserName.Text = Username
        FooterUserID.Text = User_ID
        footerWeb.Text = My.Settings.Web

        ' The style is set before the colours are assigned because Control rejects a BackColor
        ' with alpha below 255 unless SupportsTransparentBackColor is on.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        MenuStrip.BackColor = My.Settings.FormColour
        StatusStrip.BackColor = My.Settings.FormColour
        xmpp_strip.BackColor = My.Settings.FormColour

        ' Remove(0, 8) drops the first eight characters of the splash screen's version label, so a
        ' label reading "Version 2.1" shows "2.1". A label shorter than eight characters makes
        ' Remove throw.
        lblVersion.Text = SplashScreen.Version.Text.Remove(0, 8)
        Change_Image()
        ' When the local date differs from SDate the dialog is shown modally, and the rest of Load
        ' waits until it is closed.
        If Today.Date <> SDate.Date Then
            Dialog_ServerDate.ShowDialog()
        End If

        CEK_VER()
        If My.Settings.Data_Awal = "Locked" Then
            mnuPB_Penyesuaian.Visible = False
        End If
        Fungsi.SELECT_Akun_Startup()
        ' RunWorkerAsync is called only from here during Load, so the worker is not already busy
        ' when it starts.
        If My.Settings.AutoUpdate = True Then
            BackgroundWorker.RunWorkerAsync()
        End If
        CEK_KRK()
        CEK_TBS()
        ' When Bank_Sampah is False, all three Bank Sampah menu entries are hidden. For the master
        ' and report items, their drop-downs are hidden as well.
        If My.Settings.Bank_Sampah = False Then
            With Master_Bank_Sampah
                .DropDown.Visible = False
                .Visible = False
            End With
            BankSampahmnuTransaksi.Visible = False
            With BankSampahLaporanMnu
                .DropDown.Visible = False
                .Visible = False
            End With

        End If
        Read_F_SMS()
        ' XMPP_Auth controls both whether a login is attempted and whether the status strip is
        ' visible at all.
        If My.Settings.XMPP_Auth = True Then
            XMPP_Connect()
            xmpp_strip.Visible = True
        Else
            xmpp_strip.Visible = False
        End If
        ' PerformClick runs the PPOB menu handler exactly as a user click would, and it does so
        ' only after every other startup step has finished.
        If My.Settings.PPOBAutostart = True Then
            PPOBToolStripMenuItem.PerformClick()
        End If
    End Sub

    Public Sub XMPP_Connect()

        ' The account is the one saved in Settings (JID_Sender, JID_Password).
        jidSender = New agsXMPP.Jid(My.Settings.JID_Sender)
        ' The password comes from the shared JID_Password field, which is overwritten here on
        ' every call.
        JID_Password = My.Settings.JID_Password
        ' Each call closes the connection held in xmpp and replaces it with a new one.
        If xmpp IsNot Nothing Then xmpp.Close()
        xmpp = New XmppClientConnection(jidSender.Server)
        ' The outcome of the login is not read here. Open only reports "Connecting", and
        ' TimerConnect later decides whether the session came up.
        Try
            xmpp.Open(jidSender.User, JID_Password)
            lblStatus.Text = "Connecting....."
        Catch ex As Exception
            lblStatus.Text = ex.Message.ToString
        End Try
        ' _Wait must go back to 0 before the timer restarts. After an earlier check it holds 10,
        ' so without the reset the next tick would make it 11 and the "= 10" test would never
        ' match again.
        _Wait = 0
        TimerConnect.Start()
    End Sub

    ''' <summary>
    ''' Counts ticks and acts only on the tenth one, so the first check comes ten TimerConnect
    ''' intervals after XMPP_Connect.
    ''' </summary>
    Private Sub TimerConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerConnect.Tick

        _Wait = _Wait + 1
        If _Wait = 10 Then

            ' Success requires both that XmppConnectionState reads "SessionStarted" and that
            ' Authenticated reads "True". Both are compared as text.
            If xmpp.XmppConnectionState.ToString = "SessionStarted" And xmpp.Authenticated.ToString = "True" Then
                ' On success, KeepAlive is turned on and TimerConnection takes over watching the
                ' link. XMPP_Status records the result for the rest of the program.
                xmpp.KeepAlive = True
                imgStatus.Image = My.Resources.Green_Dot_Small
                TimerConnection.Start()
                XMPP_Status = True
            Else
                imgStatus.Image = My.Resources.Red_Dot_Small
                XMPP_Status = False
            End If

            lblStatus.Text = "Connection Status  : " & xmpp.XmppConnectionState.ToString & ", Authenticated : " & xmpp.Authenticated.ToString

            ' The "Online!" available presence is sent whatever the check found, before the timer
            ' is stopped.
            Dim M_Present As New agsXMPP.protocol.client.Presence(ShowType.chat, "Online!")
            M_Present.Type = PresenceType.available
            xmpp.Send(M_Present)

            ' Stopping here ends the countdown. The next XMPP_Connect restarts it with a fresh
            ' count.
            TimerConnect.Stop()

            ' The same test is repeated, and only its failure branch has code, which schedules the
            ' retry.
            If xmpp.XmppConnectionState.ToString = "SessionStarted" And xmpp.Authenticated.ToString = "True" Then

            Else
                lblStatus.Text = "Connection Status  : " & xmpp.XmppConnectionState.ToString & ", Authenticated : " & xmpp.Authenticated.ToString
                ' A one-shot timer waits 3 seconds without blocking the UI thread. Every failed check then schedules
                ' another 10-tick wait, so retries go on for as long as the login keeps failing.
                Dim tmrRetry As New System.Windows.Forms.Timer
                tmrRetry.Interval = 3000
                AddHandler tmrRetry.Tick, AddressOf XMPP_Retry_Tick
                tmrRetry.Start()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs only after a successful check has started it. Any state other than an authenticated
    ''' "SessionStarted", including "Connecting", turns the dot red and calls XMPP_Connect, which
    ''' discards the current connection and starts over. TimerConnection itself is not stopped, so
    ''' this repeats on each tick while the state is not "SessionStarted".
    ''' </summary>
    Private Sub TimerConnection_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerConnection.Tick

        Try
            If xmpp.XmppConnectionState.ToString = "SessionStarted" And xmpp.Authenticated.ToString = "True" Then
                imgStatus.Image = My.Resources.Green_Dot_Small
            ElseIf xmpp.XmppConnectionState.ToString = "Connected" Then
                imgStatus.Image = My.Resources.Red_Dot_Small
                XMPP_Connect()
            ElseIf xmpp.XmppConnectionState.ToString = "Connecting" Then

                imgStatus.Image = My.Resources.Red_Dot_Small
                XMPP_Connect()
            Else
                imgStatus.Image = My.Resources.Red_Dot_Small
                XMPP_Connect()
            End If
        Catch ex As Exception
            imgStatus.Image = My.Resources.Red_Dot_Small
        End Try


    End Sub

    ''' <summary>
    ''' The sender is the one-shot retry timer created in TimerConnect_Tick. Stopping and disposing
    ''' it makes it fire only once. XMPP_Connect then restarts the ten-tick check, which may
    ''' schedule another retry.
    ''' </summary>
    Private Sub XMPP_Retry_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim t As System.Windows.Forms.Timer = DirectCast(sender, System.Windows.Forms.Timer)
        t.Stop()
        t.Dispose()
        XMPP_Connect()
    End Sub

    ''' <summary>
    ''' Clicking the status dot forces a full reconnect at any time, even while a session is up.
    ''' </summary>
    Private Sub imgStatus_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStatus.ButtonClick
        XMPP_Connect()
    End Sub

    ''' <summary>
    ''' When Mode is "Basic" the form opens as a separate top-level window; otherwise it becomes a
    ''' child of this window. Show and Focus on the default instance bring back the same form if it
    ''' is already open. The handlers below follow this pattern.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPB_Transaksi.Click
        With PB_Angsuran_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarSimpananSukarelaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBS.Click
        With TBS_Nasabah_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TransaksiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBS_Transaksi.Click
        With TBS_Transaksi_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            ' The refresh is clicked after Show, so a list that was already open is reloaded each
            ' time the menu is used.
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Checks whether this month's interest posting already exists by looking up a Keterangan built
    ''' from "Bunga Tabungan Bulan " and Format(Today, "MMM yy"). The month abbreviation follows the
    ''' current culture, so the lookup matches only rows written under the same culture. If a row
    ''' exists, the transaction list opens in "Bunga" mode; otherwise the automatic interest form
    ''' opens ready to save.
    ''' </summary>
    Private Sub BungaSimpananToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBS_Bunga.Click
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Transaksi WHERE Keterangan=@Keterangan"
            .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan Bulan " & Format(Today.Date, "MMM yy"))
            ' Any error is caught and shown in a message box, and neither form opens.
            Try
                Reader = .ExecuteReader
                Dim Ada As Boolean = Reader.HasRows
                ' HasRows is copied to Ada and the reader is closed before any form opens, so the
                ' shared Reader is free for whatever the opened form does.
                Reader.Close()
                If Ada Then
                    MsgBox("Transaksi Bunga dan Administrasi Tabungan Bulan " & Format(Today.Date, "MMM yy") & " Sudah Ada.", MsgBoxStyle.Exclamation)
                    With TBS_Transaksi_List
                        .Status_Transaksi = "Bunga"
                        If Mode <> "Basic" Then .MdiParent = Me
                        .Show()
                        .Focus()
                        .btnRefresh.PerformClick()
                    End With
                Else
                    With TBS_Bunga_Auto
                        If Mode <> "Basic" Then .MdiParent = Me
                        .btnSimpan.Enabled = True
                        .btnCancel.Enabled = False
                        .Show()
                        .Focus()
                    End With
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try

        End With

    End Sub

    ''' <summary>
    ''' The BKM, BKK, MUT, JUM and Auto handlers share one List_Transaksi window and differ only in
    ''' List_Type. The title is built from it after Show, and the refresh is clicked last, after the
    ''' type has changed.
    ''' </summary>
    Private Sub KasBankMasukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBKM.Click
        List_Type = "BKM"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub KasBankKeluarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBKK.Click
        List_Type = "BKK"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub MutasiKasBankToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMUT.Click
        List_Type = "MUT"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub JurnalUmumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNonKas.Click
        List_Type = "JUM"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub ListTransaksiOtomatisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAuto_Trx.Click
        List_Type = "Auto"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Jurnal_Umum serves both the general journal and the transaction search menus. Jurnal_Type is
    ''' set first and is also used as the window title.
    ''' </summary>
    Private Sub JurnalUmumToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLAJUM.Click
        Jurnal_Type = "Jurnal Umum"
        With Jurnal_Umum
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = Jurnal_Type
        End With
    End Sub

    Private Sub BukuBesarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLABB.Click
        With Buku_Besar
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PencarianTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPencarian.Click
        Jurnal_Type = "Pencarian Transaksi"
        With Jurnal_Umum
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .Text = Jurnal_Type
        End With
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccountList.Click
        With Account
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SetupSaldoAwalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaldoAwal.Click
        With Saldo_Awal
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SetupAccountTerhubungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoJurnal.Click
        With Conected_Account
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TutupBukuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTutupBuku.Click
        With Tutup_Buku
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BatalTutupBukuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBatalTutupBuku.Click
        With Tutup_Buku_Batal
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetting.Click
        With Settings
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub JatuhTempoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_JT.Click
        ' Reports_General is shared by the PB Jatuh Tempo, TBJ Daftar Nasabah Wilayah and PB
        ' Daftar Nominatif menus, and only ReportType set beforehand tells them apart.
        ReportType = "PB Jatuh Tempo"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarSimpananBerjangkaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeposito.Click
        With TBJ_Nasabah_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenarikanDepositoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBJ_Transaksi.Click
        With TBJ_Transaksi_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub BebanBungaBulananToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLTBS_Bunga.Click
        ' Only a Yes answer opens the list. There Status_Transaksi is set to "Bunga" first, and
        ' the refresh is clicked before the print so that the print follows the reload.
        Msg = MsgBox("Laporan Beban Bunga Bulanan Dapat Dicetak Pada Transaksi Bunga Bulanan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            With TBS_Transaksi_List
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then .MdiParent = Me
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With

        End If
    End Sub

    ''' <summary>
    ''' Status_Transaksi is set to "From Menu" before Show, and the interest withdrawal button is
    ''' clicked once the list is visible.
    ''' </summary>
    Private Sub PenarikanBungaDepositoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBJ_Bunga.Click
        With TBJ_Nasabah_List
            .Status_Transaksi = "From Menu"
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnTarikBunga.PerformClick()
        End With
    End Sub

    Private Sub DaftarNasabahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DaftarNasabahToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLTBJ_Nasabah.Click
        ReportType = "TBJ Daftar Nasabah Wilayah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Shows the automatic interest list and immediately triggers its print button.
    ''' </summary>
    Private Sub BebanBungaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLTBJ_Bunga.Click
        With TBJ_Auto_Bunga_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnPrint.PerformClick()
        End With
    End Sub

    Private Sub UsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUser.Click
        With Users
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerusahaanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPerusahaan.Click
        ' While Status_Aktivasi is "Uji Coba" the Vendors form never opens; the method exits
        ' before showing anything.
        If Status_Aktivasi = "Uji Coba" Then
            MsgBox("Menu Ini Tidak Bisa Diakses Pada Masa Uji Coba. Mohon Lakukan Aktivasi Untuk Mengakses Menu Ini", MsgBoxStyle.Critical)
            Exit Sub
        End If
        With Vendors
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The start-date label and picker are hidden before Show, so for this report Reports_WithDate
    ''' opens without them.
    ''' </summary>
    Private Sub JatuhTempoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLTBJ_JT.Click
        ReportType = "TBJ JT"
        With Reports_WithDate
            .lblDari.Visible = False
            .dtDari.Visible = False
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Aktivasi always opens as a child window whatever Mode is. Any Status_Aktivasi value other
    ''' than "Uji Coba" or "Aktif" does nothing.
    ''' </summary>
    Private Sub AktivasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktivasiToolStripMenuItem.Click
        If Status_Aktivasi = "Uji Coba" Then
            Aktivasi.MdiParent = Me
            Aktivasi.Show()
        ElseIf Status_Aktivasi = "Aktif" Then
            MsgBox("Program Sudah Aktif. Terimakasih Telah Melakukan Aktifasi", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub PenarikanTabunganWajibToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPB_TW.Click
        With TB_Header_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()

        End With
    End Sub

    Private Sub DaftarNominatifToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_Nominatif.Click
        ReportType = "PB Daftar Nominatif"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Runs the given SQL text as is, with no parameters and a 900-second timeout. Errors only
    ''' appear in a message box and are not rethrown, so a caller cannot tell whether the statement
    ''' ran.
    ''' </summary>
    Sub Query(ByVal Text As String)
        Dim cmd As SqlClient.SqlCommand
        Try

            cmd = New SqlClient.SqlCommand(Text, CONN.Open)
            cmd.CommandTimeout = 900
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Copies every member with NoAnggota other than 0, in member order, into Saham_Bulanan one row
    ''' at a time. The month and year come from the shared Bulan and Tahun, which this routine does
    ''' not set, so they must hold the target period before it runs. Each insert runs on its own, so
    ''' rows written before an error stay in the table. DELETE_Saham_Bulanan clears a period, but
    ''' this routine does not call it, so running it twice for one month inserts every member twice.
    ''' </summary>
    Sub PROSES_Bulan_Saham()
        Try
            cmdBulan_Saham = New SqlClient.SqlCommand
            cmdBulan_Saham.Connection = CONN.Open
            cmdBulan_Saham.CommandType = CommandType.Text
            cmdBulan_Saham.CommandText = "Select * From Anggota_Daftar_Q WHERE NoAnggota<>0 Order By NoAnggota"
            daBulan_Saham = New SqlClient.SqlDataAdapter(cmdBulan_Saham)
            ' The dataset is cleared first so a second run refills the table instead of appending
            ' to the rows of the first.
            dsBulan_Saham.Clear()
            daBulan_Saham.Fill(dsBulan_Saham, "MDT_Bulan_Saham")

            CONN.Close()
            dtBulan_Saham = dsBulan_Saham.Tables("MDT_Bulan_Saham")

            ' With no members the method stops before showing the progress bar, and nothing is
            ' inserted.
            If dtBulan_Saham.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The bar's maximum equals the row count and rises by one per row. With 250 members it
            ' runs from 0 to exactly 250.
            Dim Progress As Integer = dtBulan_Saham.Rows.Count
            With Progress_Bar
                .Show()
                .PB.Maximum = Progress
                .PB.Value = 0
            End With


            Me.Cursor = Cursors.WaitCursor
            For Each R_Bulan_Saham As DataRow In dtBulan_Saham.Rows
                ' DoEvents lets the window repaint and the progress bar update during a long loop
                ' on the UI thread.
                Application.DoEvents()
                ' Columns 0, 3, 4, 5 and 6 are read by position, so the column order of
                ' Anggota_Daftar_Q must match. The values are passed through the shared fields
                ' that INS_Saham_Bulanan reads.
                NoAnggota = R_Bulan_Saham.Item(0)
                SP = R_Bulan_Saham.Item(3)
                SW = R_Bulan_Saham.Item(4)
                SS = R_Bulan_Saham.Item(5)
                Jumlah = R_Bulan_Saham.Item(6)
                INS_Saham_Bulanan()
                With Progress_Bar.PB
                    .Value += 1
                End With
            Next
            Me.Cursor = Cursors.Default

            Progress_Bar.Close()


        Catch ex As Exception
            ' On any error the cursor is restored, the progress bar closed and the connection
            ' closed, so the window is left usable.
            Me.Cursor = Cursors.Default
            Progress_Bar.Close()
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every Saham_Bulanan row for the current Bulan and Tahun.
    ''' </summary>
    Sub DELETE_Saham_Bulanan()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM Saham_Bulanan Where Bulan=@Bulan AND Tahun=@Tahun"
            .Parameters.AddWithValue("@Bulan", Bulan)
            .Parameters.AddWithValue("@Tahun", Tahun)
            .ExecuteNonQuery()
        End With
    End Sub
    Sub INS_Saham_Bulanan()

        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' The INSERT gives no column list, so the table's columns must be, in order, Bulan,
            ' Tahun, NoAnggota, SP, SW, SS and Jumlah.
            .CommandText = "INSERT INTO Saham_Bulanan " & _
                            "VALUES (@Bulan, @Tahun, @NoAnggota, @SP, @SW, @SS, @Jumlah)"
            .Parameters.AddWithValue("@Bulan", Bulan)
            .Parameters.AddWithValue("@Tahun", Tahun)
            .Parameters.AddWithValue("@NoAnggota", NoAnggota)
            .Parameters.AddWithValue("@SP", SP)
            .Parameters.AddWithValue("@SW", SW)
            .Parameters.AddWithValue("@SS", SS)
            .Parameters.AddWithValue("@Jumlah", Jumlah)
            .ExecuteNonQuery()
        End With

    End Sub

#Region "Settings"
    ''' <summary>
    ''' Loads the account codes of the single Settings row into the public account fields, in the
    ''' column order Conected_Account reads and writes. The cash account comes from My.Settings.
    ''' </summary>
    Public Sub Read_Setting()
        ' Columns 1 to 27 are read by position and the rest by name, so reordering the first
        ' columns of Settings would shift every account. Column 0 is not read.
        Try
            Dim CMD As New SqlCommand("Select * From Settings", CONN.Open)
            Reader = CMD.ExecuteReader
            ' If the table has several rows the last one wins. If it has none, every field keeps
            ' its earlier value.
            While Reader.Read = True
                ' Kas is taken from My.Settings.DefaultKas rather than from the table, and only
                ' inside the loop, so an empty Settings table leaves Kas unchanged too.
                Kas = My.Settings.DefaultKas
                Piutang_Bulanan = Reader.GetValue(1).ToString
                Piutang_Musiman = Reader.GetValue(2).ToString
                Pendapatan_YMH_Diterima = Reader.GetValue(3).ToString
                Pendapatan_Bunga = Reader.GetValue(4).ToString
                Pendapatan_Denda = Reader.GetValue(5).ToString
                Pendapatan_Adm = Reader.GetValue(6).ToString
                Tab_Wajib = Reader.GetValue(7).ToString
                Simpanan_Sukarela = Reader.GetValue(8).ToString
                By_Bunga_SS = Reader.GetValue(9).ToString
                Deposito = Reader.GetValue(10).ToString
                By_Bunga_deposito = Reader.GetValue(11).ToString
                Biaya_Stok = Reader.GetValue(12).ToString
                Laba_Ditahan = Reader.GetValue(13).ToString
                SimpananPokok = Reader.GetValue(14).ToString
                SimpananWajib = Reader.GetValue(15).ToString
                SimpananSukarela = Reader.GetValue(16).ToString
                CALDATRO = Reader.GetValue(17).ToString
                Bunga_CALDATRO = Reader.GetValue(18).ToString
                KRK = Reader.GetValue(19).ToString
                Bunga_KRK = Reader.GetValue(20).ToString
                Denda_KRK = Reader.GetValue(21).ToString
                Bunga_Giro = Reader.GetValue(22).ToString
                Materai = Reader.GetValue(23).ToString
                Notaris = Reader.GetValue(24).ToString
                Asuransi = Reader.GetValue(25).ToString
                BS = Reader.GetValue(26).ToString
                BS_Debet = Reader.GetValue(27).ToString
                Pajak_Bunga = Reader("Pajak_Bunga").ToString
                TBS_Splited = Reader("TBS_Splited").ToString
                TBJ_Splited = Reader("TBJ_Splited").ToString
                PPOB = Reader("PPOB").ToString
                PPPOB = Reader("PPPOB").ToString
            End While
        Catch ex As Exception
            MsgBox("ERROR Read Setting " & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' Placed after the Try so the connection is closed whether or not the read failed.
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Copies the shared My_Setting row into My.Settings (as Settings.SELECT_Settings does) and
    ''' takes the deposit interest tax from it.
    ''' </summary>
    Public Sub Read_My_Setting()
        Dim Data As New DataTable
        ' The table is filled before the Try, so a failure there is not reported by the message
        ' below.
        DTCreate("SELECT * FROM My_Setting", Data)
        Try
            ' Each value is converted to the type of its My.Settings property. A DBNull or an
            ' incompatible value throws, which skips Save: properties already assigned stay
            ' changed for this session but are not saved.
            For Each dr As DataRow In Data.Rows
                My.Settings.PB_Denda = dr.Item("PB_Denda")
                My.Settings.TBS_Saldo_Minimum = dr.Item("TBS_Saldo_Minimum")
                My.Settings.PB_Perhitungan_Denda = dr.Item("PB_Perhitungan_Denda")
                My.Settings.Toleransi = dr.Item("Toleransi")
                My.Settings.TBS_Saldo_Minimum_Bunga = dr.Item("TBS_Saldo_Minimum_Bunga")
                My.Settings.Pembulatan = dr.Item("Pembulatan")
                My.Settings.CALDATROPerhitunganBunga = dr.Item("CALDATROPerhitunganBunga")
                My.Settings.CALDATROPembulatan = dr.Item("CALDATROPembulatan")
                My.Settings.Send_SMS = dr.Item("SMS")
                My.Settings.TBS_Splited = dr.Item("TBS_Splited")
                My.Settings.TBS_SMS_Min = dr.Item("TBS_SMS_Min")
                My.Settings.MoPulUser = dr.Item("MoPulUser")
                My.Settings.MoPulKey = dr.Item("MoPulKey")
                My.Settings.PostpaidUpselling = dr.Item("PostpaidUpselling")
                My.Settings.PLNUpselling = dr.Item("PLNUpselling")
                My.Settings.PulsaUpselling = dr.Item("PulsaUpselling")
                My.Settings.BPD_VA = dr.Item("BPD_VA")
                My.Settings.BPD_HashKey = dr.Item("BPD_HashKey")
                My.Settings.BPD_ByAntarRek = dr.Item("BPD_ByAntarRek")
                My.Settings.BPD_ByAntarBank = dr.Item("BPD_ByAntarBank")
                My.Settings.BPD_TransferLimit = dr.Item("BPD_TransferLimit")
                My.Settings.TBS_Otorisasi = dr.Item("TBS_Otorisasi")
                My.Settings.TBJ_Otorisasi = dr.Item("TBJ_Otorisasi")
                My.Settings.TBJ_Pajak_Min = dr.Item("TBJ_Pajak_Min")
                My.Settings.PB_Otorisasi = dr.Item("PB_Otorisasi")
                My.Settings.KRK_Otorisasi = dr.Item("KRK_Otorisasi")
                Pajak_Bunga_Deposito = dr.Item("TBJ_Pajak")
            Next
            ' Save runs even when My_Setting has no rows, in which case it saves the settings
            ' unchanged.
            My.Settings.Save()
        Catch ex As Exception
            MsgBox("ERROR Read My_Setting " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the SMS templates of SMS_Format into the template variables; a template missing from
    ''' the table becomes empty.
    ''' </summary>
    Public Sub Read_F_SMS()
        Dim Data As New DataTable
        DTCreate("SELECT * FROM SMS_Format", Data)
        ' All six templates are emptied before the loop, so a reload also clears templates that
        ' were removed from the table since the last read.
        _Module.F_TBS_Trx = "" : _Module.F_CALDATRO_Trx = "" : _Module.F_KRK_Trx = ""
        _Module.F_PB_Trx = "" : _Module.F_TBS_Blast = "" : _Module.F_PB_Blast = ""
        ' Rows whose Transaksi is not one of the six names are ignored. If a name appears twice,
        ' the later row wins.
        For Each dr As DataRow In Data.Rows
            Select Case dr.Item("Transaksi").ToString
                Case "TBS_Trx" : _Module.F_TBS_Trx = dr.Item("Format").ToString
                Case "CALDATRO_Trx" : _Module.F_CALDATRO_Trx = dr.Item("Format").ToString
                Case "KRK_Trx" : _Module.F_KRK_Trx = dr.Item("Format").ToString
                Case "PB_Trx" : _Module.F_PB_Trx = dr.Item("Format").ToString
                Case "TBS_Blast" : _Module.F_TBS_Blast = dr.Item("Format").ToString
                Case "PB_Blast" : _Module.F_PB_Blast = dr.Item("Format").ToString
            End Select
        Next
    End Sub
#End Region
End Class
