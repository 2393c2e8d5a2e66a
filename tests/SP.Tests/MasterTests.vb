Imports System.IO
Imports System.Reflection

' Master data, the monthly share snapshot, and the tools and session screens, driven through the forms
' as the Basic tiles and the MDI_Parent menu open them. Own rows use keys starting with "MST".
<Collection("SP")>
Public Class MasterTests
    ''' <summary>
    ''' Holds the fixture handed in by the constructor. Every database read, write and output path
    ''' in these tests goes through it.
    ''' </summary>
    Private ReadOnly Fx As SpFixture

    ''' <summary>
    ''' Receives the shared fixture of the "SP" collection, so every test here works against the
    ''' same database and output folder.
    ''' </summary>
    Public Sub New(fx As SpFixture)
        Me.Fx = fx
    End Sub

    ''' <summary>
    ''' Short access to the program's default form instances. A form reached through it is the same
    ''' object the program's own menus open, so a test can click a menu and then inspect the form
    ''' that appeared.
    ''' </summary>
    Private Shared ReadOnly Property F As SP.My.MyProject.MyForms
        Get
            Return SP.My.MyProject.Forms
        End Get
    End Property

    ' Logs in through the Login form (after the splash, the first time) unless the user is in.
    Private Shared Sub LogIn(Optional user As String = "admin", Optional password As String = "admin")
        ' Nothing to do when the requested user is already logged in and one of the two menu
        ' windows is showing. Because of this, repeated calls cost nothing, and Basic and Mdi can
        ' call it freely.
        If SP._Module.Username = user AndAlso (F.Menu_Utama.Visible OrElse F.MDI_Parent.Visible) Then Exit Sub
        ' A different user is wanted while the Advance window is open, so that session is logged
        ' out first before the Login form is filled.
        If F.MDI_Parent.Visible Then F.MDI_Parent.btnLogout.PerformClick()
        ' SDate still at Date.MinValue means the program has not gone through its splash start in
        ' this process. The splash is shown and the test waits until it brings up the Login form
        ' by itself.
        If Not SP.FungsiTanggal.SDate > Date.MinValue Then
            F.SplashScreen.Show()
            Assert.True(WaitUntil(Function() F.Login.Visible))
        End If
        F.Login.Show()
        F.Login.txtUser.Text = user
        F.Login.txtPassword.Text = password
        ' After the click the program's Username must equal the requested user. A refused login
        ' therefore fails here rather than in a later step.
        F.Login.btnLogin.PerformClick()
        Assert.Equal(user, SP._Module.Username)
    End Sub

    ' The Basic menu: a Basic login, or the switch back from the Advance window.
    Private Shared Sub Basic()
        LogIn()
        ' Coming from the Advance window, its switch button goes back to Menu_Utama. The two
        ' asserts below confirm that the switch happened and that Mode became "Basic".
        If F.MDI_Parent.Visible Then F.MDI_Parent.btnSwitch.PerformClick()
        Assert.True(F.Menu_Utama.Visible)
        Assert.Equal("Basic", SP._Module.Mode)
    End Sub

    ' The Advance window through Menu_Utama's switch (its first Show runs the start-up checks).
    Private Shared Function Mdi() As SP.MDI_Parent
        ' Logs in only when no user ID is set at all. Otherwise the current user is kept, which
        ' lets a test stay logged in as a non-admin user while it opens the Advance window.
        If String.IsNullOrEmpty(SP._Module.User_ID) Then LogIn()
        ' The Advance window is reached through Menu_Utama's switch, the path a user takes, rather
        ' than by showing MDI_Parent directly.
        If Not F.MDI_Parent.Visible Then F.Menu_Utama.btnSwitch.PerformClick()
        Assert.True(F.MDI_Parent.Visible)
        Assert.Equal("Advance", SP._Module.Mode)
        Return F.MDI_Parent
    End Function

    ' DB_Upgrade reads its scripts from the SQL folder beside the program and logs beside it; under
    ' the test runner the start-up folder is the runner's, so both are pointed beside SP.exe. The
    ' upgrade drops views it has no script for here, so it runs on a copy of the test database
    ' (attached as MSTUPG, as DB_Attach does) and the program is pointed back afterwards.
    Private Function UpgradeCopy() As String
        ' The folder of the SP assembly, which is where SP.exe sits, rather than the test runner's
        ' working folder.
        Dim dir = Path.GetDirectoryName(GetType(SP.MDI_Parent).Assembly.Location)
        ' Given with a trailing backslash, so names appended to it land inside the SQL folder.
        SP._Module.SQLFile = Path.Combine(dir, "SQL") & "\"
        SP._Module.FileName = Path.Combine(dir, "DB_Upgrade.log")
        ' Removes the previous run's log so the file holds only this upgrade's output. File.Delete
        ' does not throw when the file is absent.
        File.Delete(SP._Module.FileName)
        ' A GUID in "N" format (32 hex digits) makes the file name unique, so repeated runs never
        ' collide on the same backup file.
        Dim bak = Path.Combine(Fx.Output, "mst-upgrade-" & Guid.NewGuid().ToString("N") & ".mdf")
        ' WITH FORMAT overwrites the target file's media instead of appending to it.
        Fx.Exec("BACKUP DATABASE SPKSP TO DISK='" & bak & "' WITH FORMAT")
        ' The name is "MSTUPG" plus the first 6 hex digits of a new GUID, for 12 characters in
        ' all. Keeping it unique lets several runs leave copies side by side.
        Dim db = "MSTUPG" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Opening this connection with AttachDbFilename and a Database name attaches the file
        ' under that name. The connection is disposed right after opening, and the attached
        ' database remains.
        Using c As New SqlClient.SqlConnection("Data Source=" & Fx.Db.Server & ";AttachDbFilename=" & bak & ";User ID=sa;Password=" & StandIn.Password & ";Database=" & db & ";")
            c.Open()
        End Using
        ' Marks the copy as version 20.10, older than the 20.18 the program reports, so the
        ' version check sees an older database and offers the upgrade.
        Fx.Db.Exec(db, "UPDATE Ver SET DB_Ver='20.10'")
        ' From here on the program works on the copy. Every caller sets DBName back to "SPKSP" in
        ' a Finally block so later tests are not left on it.
        SP.My.MySettings.Default.DBName = db
        Return db
    End Function

    ''' <summary>
    ''' Calls a form's key handler by name through reflection, passing the form itself as sender.
    ''' NonPublic is included because event handlers are usually private. The call skips keyboard
    ''' focus and routing entirely.
    ''' </summary>
    Private Shared Sub Key(target As Object, handler As String, k As Keys)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {target, New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing when the query gives no rows. A NULL
    ''' value comes back as DBNull, which is what the import test checks with IsDBNull.
    ''' </summary>
    Private Function Scalar(sql As String, ParamArray values As Object()) As Object
        Dim dt = Fx.Query(sql, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ' ---- Customers ----
    <Fact>
    Public Sub Customer_is_added_refused_without_name_and_edited_from_the_list()
        Basic()
        Using d As New Dialogs
            F.Menu_Utama.btnMasterData.PerformClick()
            F.Menu_MasterData.btnNasabah.PerformClick()
            Assert.True(F.Nasabah_List.Visible)
            F.Nasabah_List.btnNew.PerformClick()
            ' An empty name is tried first, so the save is refused before anything is written.
            F.Nasabah.txtNama.Text = ""
            F.Nasabah.btnSimpan.PerformClick()
            Assert.Equal("Nama Harus Diisi", d.Last)
            F.Nasabah.txtNama.Text = "MST Nasabah Satu"
            F.Nasabah.txtTelephone.Text = "0361-1"
            F.Nasabah.btnSimpan.PerformClick()
            ' The customer ID is generated by the program, so it is looked up by the unique test
            ' name and then checked against the save message and its 8-character length.
            Dim id = CStr(Scalar("SELECT No_ID FROM TBLNasabah WHERE Nama_Nasabah=@p0", "MST Nasabah Satu"))
            Assert.Equal("Data Nasabah " & id & " Tersimpan", d.Last)
            Assert.Equal(8, id.Length)
            Assert.False(F.Nasabah.Visible)
            ' The list refreshed; the customer opens from it for editing.
            F.Nasabah_List.txtCariNama.Text = "MST Nasabah"
            F.Nasabah_List.btnRefresh.PerformClick()
            Assert.Equal(id, CStr(F.Nasabah_List.DG.Item(0, 0).Value))
            ' DG_Click is called directly instead of simulating a mouse click. It opens the row
            ' selected in the grid, which after the filtered refresh is the new customer.
            F.Nasabah_List.DG_Click()
            Assert.Equal("MST Nasabah Satu", F.Nasabah.txtNama.Text)
            F.Nasabah.txtAlamat.Text = "Jl. MST 2"
            F.Nasabah.btnSimpan.PerformClick()
            ' Reading the address back by the same ID shows that the edit updated the existing row
            ' rather than saving a second customer.
            Assert.Equal("Jl. MST 2", CStr(Scalar("SELECT Alamat FROM TBLNasabah WHERE No_ID=@p0", id)))
            F.Nasabah_List.Close()
        End Using
    End Sub

    ' ---- Users, access rights and their effect on the menus after login ----
    <Fact>
    Public Sub A_new_level_and_user_log_in_with_only_the_rights_ticked()
        LogIn()
        Using d As New Dialogs
            Dim m = Mdi()
            m.mnuHakAkses.PerformClick()
            Dim h = F.Hak_AksesFrm
            Assert.Contains("Administrator", h.cboLevel.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            ' A level name not yet in the table is typed, and CEK_Level loads the rights for that
            ' name into the checklist.
            h.cboLevel.Text = "MSTKasir"
            h.CEK_Level()
            For i = 0 To h.CLB.Items.Count - 1
                ' Ticks exactly the three items captioned Nasabah, TBS and Setting and unticks all
                ' the others, so the login check below can tell ticked rights from unticked ones.
                h.CLB.SetItemChecked(i, {"Nasabah", "TBS", "Setting"}.Contains(CStr(h.CLB.Items(i))))
            Next
            h.btnSimpan.PerformClick()
            Assert.Equal("Hak Akses Tersimpan", d.Last)
            ' The ticked Nasabah right and the unticked Users right are both checked in the
            ' level's row of Hak_Akses.
            Assert.Equal(True, CBool(Scalar("SELECT Nasabah FROM Hak_Akses WHERE [Level]='MSTKasir'")))
            Assert.Equal(False, CBool(Scalar("SELECT Users FROM Hak_Akses WHERE [Level]='MSTKasir'")))
            h.Close()

            m.mnuUser.PerformClick()
            Dim u = F.Users
            Assert.Contains("MSTKasir", u.cboLevel.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            u.txtUser_ID.Text = "MST1"
            ' A new user ID leaves the button on "Simpan", the insert mode. The empty save that
            ' follows must be refused because name, password and level are blank.
            u.CEK_User()
            Assert.Equal("Simpan", u.btnSave.Text)
            u.btnSave.PerformClick()
            Assert.Equal("User Name, Password dan Level Harus Diisi", d.Last)
            u.txtUserName.Text = "mstkasir"
            u.txtPassword.Text = "rahasia"
            u.cboLevel.Text = "MSTKasir"
            u.btnSave.PerformClick()
            Assert.Equal("MSTKasir", CStr(Scalar("SELECT [Level] FROM Users WHERE User_ID='MST1'")))
            u.Close()

            ' The new user logs in: Hak_Akses sets the Advance menus from the level's row.
            LogIn("mstkasir", "rahasia")
            Assert.Equal("MST1", SP._Module.User_ID)
            m = Mdi()
            Assert.True(m.mnuNasabah.Enabled)
            Assert.True(m.mnuTBS.Enabled)
            Assert.True(m.mnuSetting.Enabled)
            ' The three menus whose rights were left unticked are disabled for the new level.
            Assert.False(m.mnuUser.Enabled)
            Assert.False(m.mnuHakAkses.Enabled)
            Assert.False(m.mnuBKM.Enabled)
            ' Admin logs back in so later tests start with full rights, as the next asserts
            ' confirm.
            LogIn()
            m = Mdi()
            Assert.True(m.mnuUser.Enabled)
            Assert.True(m.mnuBKM.Enabled)
        End Using
    End Sub

    ' ---- Web users ----
    <Fact>
    Public Sub Web_user_is_saved_with_its_flags_and_read_back()
        Using d As New Dialogs
            Mdi().mnuWebUser.PerformClick()
            Dim w = F.Users_Web
            w.txtUserID.Text = "MSTW1"
            ' CEK_User looks up the typed ID. A new ID leaves the form in insert mode, and the
            ' empty save must be refused.
            w.CEK_User()
            w.btnSave.PerformClick()
            Assert.Equal("User Name dan Password Harus Diisi", d.Last)
            w.txtUsername.Text = "mstweb"
            w.txtPassword.Text = "pw"
            w.txtKas_ID.Text = "1-1001"
            w.chkTBS_Transaksi.Checked = True
            w.btnSave.PerformClick()
            ' PB_Transaksi was never ticked, so it must read back False next to the ticked
            ' TBS_Transaksi.
            Dim r = Fx.Query("SELECT UserName, Kas_ID, TBS_Transaksi, PB_Transaksi FROM Users_Web WHERE User_ID='MSTW1'").Rows(0)
            Assert.Equal("mstweb", CStr(r(0)))
            Assert.Equal("1-1001", CStr(r(1)))
            Assert.True(CBool(r(2)))
            Assert.False(CBool(r(3)))
            w.txtUserID.Text = "MSTW1"
            ' Looking up the saved ID again puts the form into "Update" mode and restores the
            ' ticked flag from the stored row.
            w.CEK_User()
            Assert.Equal("Update", w.btnSave.Text)
            Assert.True(w.chkTBS_Transaksi.Checked)
            w.Close()
        End Using
    End Sub

    ' ---- Company profile: blocked while on trial ----
    <Fact>
    Public Sub Company_profile_is_refused_while_on_trial()
        Basic()
        Using d As New Dialogs
            ' The refusal depends on the trial status, so that precondition is asserted first.
            Assert.Equal("Uji Coba", SP._Module.Status_Aktivasi)
            F.Menu_Utama.btnMasterData.PerformClick()
            F.Menu_MasterData.btnPerusahaan.PerformClick()
            Assert.Equal("Menu Ini Tidak Bisa Diakses Pada Masa Uji Coba. Mohon Lakukan Aktivasi Untuk Mengakses Menu Ini", d.Last)
            Assert.False(F.Vendors.Visible)
            ' Counts the messages so far. The Advance menu's attempt must add exactly one message,
            ' and it must again mention the trial.
            Dim n = d.Texts.Count
            Mdi().mnuPerusahaan.PerformClick()
            Assert.Equal(n + 1, d.Texts.Count)
            Assert.Contains("Uji Coba", d.Last)
            Assert.False(F.Vendors.Visible)
        End Using
    End Sub

    ' ---- Board / officers ----
    <Fact>
    Public Sub Officers_are_saved_and_read_into_the_report_names()
        Using d As New Dialogs
            Mdi().mnuPengurus.PerformClick()
            Dim p = F.Pengurus
            ' The location field opens filled with "Denpasar" before anything is typed.
            Assert.Equal("Denpasar", p.txtLokasi.Text)
            p.txtKetua.Text = "MST Ketua"
            p.txtBendahara.Text = "MST Bendahara"
            p.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan", d.Last)
            ' After the save the officers table holds exactly one row, so saving overwrites the
            ' single record instead of adding rows.
            Assert.Equal(1, Fx.Query("SELECT * FROM TBL_Pengurus").Rows.Count)
            Assert.Equal("MST Ketua", CStr(Scalar("SELECT Ketua FROM TBL_Pengurus")))
            p.Close()
        End Using
    End Sub

    ' ---- Regions ----
    <Fact>
    Public Sub Regions_are_added_edited_and_deleted()
        Using d As New Dialogs
            Mdi().mnuWilayah.PerformClick()
            Dim w = F.Wilayah
            Assert.Equal("Master Data Wilayah", w.Text)
            ' Saves two regions, each with its own code, region, banjar and kelihan fields.
            For Each k In {"MS1", "MS2"}
                w.txtKode.Text = k
                w.txtWilayah.Text = "Wil " & k
                w.txtBanjar.Text = "Banjar " & k
                w.txtKelihan.Text = "Kelihan " & k
                w.btnSimpan.PerformClick()
            Next
            Assert.Equal("Wil MS2", CStr(Scalar("SELECT Wilayah FROM Wilayah WHERE Kode='MS2'")))
            w.txtKode.Text = "MS1"
            w.txtWilayah.Text = "Wil MS1 baru"
            w.txtBanjar.Text = "B"
            w.txtKelihan.Text = "K"
            ' Saving under an existing code updates that row; the count check right after shows no
            ' duplicate was added.
            w.btnSimpan.PerformClick()
            Assert.Equal(1, Fx.Query("SELECT * FROM Wilayah WHERE Kode='MS1'").Rows.Count)
            Assert.Equal("Wil MS1 baru", CStr(Scalar("SELECT Wilayah FROM Wilayah WHERE Kode='MS1'")))
            ' Delete asks first: No keeps the row, Yes removes it.
            w.txtKode.Text = "MS2"
            ' The delete asks for confirmation. Answering No must leave the MS2 row in place.
            d.Answer = DialogResult.No
            w.btnHapus.PerformClick()
            Assert.Equal(1, Fx.Query("SELECT * FROM Wilayah WHERE Kode='MS2'").Rows.Count)
            w.txtKode.Text = "MS2"
            d.Answer = DialogResult.Yes
            w.btnHapus.PerformClick()
            Assert.Equal(0, Fx.Query("SELECT * FROM Wilayah WHERE Kode='MS2'").Rows.Count)
            w.Close()
        End Using
    End Sub

    ' ---- Savings collectors ----
    <Fact>
    Public Sub Collectors_are_added_and_one_in_use_is_not_deleted()
        Basic()
        Using d As New Dialogs
            F.Menu_Utama.btnMasterData.PerformClick()
            F.Menu_MasterData.KolektorTabunganToolStripMenuItem.PerformClick()
            Dim k = F.Kolektors
            For Each id In {"MSK1", "MSK2"}
                k.txtID_Kolektor.Text = id
                ' CEK_Kolektor with an unused ID puts the form into insert mode, which shows as
                ' "Simpan" on the button.
                k.CEK_Kolektor()
                Assert.Equal("Simpan", k.btnSave.Text)
                k.txtNama.Text = "Kolektor " & id
                k.txtAlamat.Text = "Alamat " & id
                k.btnSave.PerformClick()
            Next
            Assert.Equal("Kolektor MSK2", CStr(Scalar("SELECT Nama FROM TBS_Kolektor WHERE ID_Kolektor='MSK2'")))
            ' A savings account that points at MSK1 makes that collector "in use", so its delete
            ' must be refused while MSK2's goes through.
            Fx.Exec("INSERT INTO TBS_Nasabah (No_Rek, Kolektor) VALUES ('MSTK-1', 'MSK1')")
            ' Yes confirms each delete question, so only the in-use check can stop a delete.
            d.Answer = DialogResult.Yes
            For Each id In {"MSK1", "MSK2"}
                ' Selects the grid row whose first cell holds the ID, then sends the Delete key to
                ' the grid's KeyDown handler.
                Dim row = k.DG.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = id)
                k.DG.CurrentCell = row.Cells(0)
                Key(k, "DG_KeyDown", Keys.Delete)
            Next
            Assert.Contains("Kolektor Tidak Bisa Dihapus. Ada Nasabah Tabungan Dengan Kolektor MSK1", d.Texts)
            Assert.Equal(1, Fx.Query("SELECT * FROM TBS_Kolektor WHERE ID_Kolektor='MSK1'").Rows.Count)
            Assert.Equal(0, Fx.Query("SELECT * FROM TBS_Kolektor WHERE ID_Kolektor='MSK2'").Rows.Count)
            k.Close()
        End Using
    End Sub

    ' ---- Monthly share snapshot ----
    <Fact>
    Public Sub Share_snapshot_copies_each_members_savings_once_per_month()
        Basic()
        ' Two members with member numbers, so the snapshot has savings to copy for each.
        Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, NoAnggota) VALUES ('99000001', 'MST Anggota 1', 99001), ('99000002', 'MST Anggota 2', 99002)")
        ' Three savings rows dated today. Member 99001 has two rows, so the snapshot must add them
        ' up per member.
        Fx.Exec("INSERT INTO Anggota_Simpanan (NoAnggota, TglTrx, SP, SW, SS) VALUES (99001, @p0, 100000, 25000, 0), (99001, @p0, 0, 25000, 5000), (99002, @p0, 50000, 10000, 0)", Date.Today)
        Fx.Exec("INSERT INTO PIUTANG_B_Nasabah (No_Rek, No_ID) VALUES ('MSTP-1', '99000001')")
        ' Two loan payments this year for member 99001's loan account. Interest 12,000 + 12,000 =
        ' 24,000 and fines 500 + 0 = 500, for a total of 24,500 in the yearly table.
        Fx.Exec("INSERT INTO PIUTANG_B_Header (No_Trx, No_Rek, Tgl_Bayar, Bunga, Denda) VALUES ('MSTPH-1', 'MSTP-1', @p0, 12000, 500), ('MSTPH-2', 'MSTP-1', @p0, 12000, 0)", Date.Today)
        Using d As New Dialogs
            d.Answer = DialogResult.Yes
            F.Menu_Utama.btnTransaksi.PerformClick()
            ' Runs the snapshot twice in one month. The row counts below show the second run does
            ' not add a second set of rows.
            For i = 1 To 2
                F.Menu_Transaksi.mnuBulanSaham.PerformClick()
            Next
            ' Exactly two messages come out of the two runs, the last being the confirmation
            ' question. The message list is printed if the count differs.
            Assert.True(2 = d.Texts.Count, String.Join("|", d.Texts))
            Assert.Equal("Anda Yakin?", d.Last)
        End Using
        ' Filters to the current month and year and to the two test members, ordered so row 0 is
        ' 99001.
        Dim rows = Fx.Query("SELECT NoAnggota, SP, SW, Jumlah FROM Saham_Bulanan WHERE Bulan=@p0 AND Tahun=@p1 AND NoAnggota IN (99001, 99002) ORDER BY NoAnggota", Date.Today.Month, Date.Today.Year)
        Assert.Equal(2, rows.Rows.Count)
        ' 99001: SP 100,000, SW 25,000 + 25,000, SS 5,000: Jumlah 155,000.
        Assert.Equal({99001.0, 100000.0, 50000.0, 155000.0}, rows.Rows(0).ItemArray.Select(Function(v) CDbl(v)).ToArray())
        ' For 99002: SP 50,000, SW 10,000 and SS 0 give a Jumlah of 60,000.
        Assert.Equal({99002.0, 50000.0, 10000.0, 60000.0}, rows.Rows(1).ItemArray.Select(Function(v) CDbl(v)).ToArray())
        ' The year's loan interest and fines per member: 24,000 + 500.
        Dim jasa = Fx.Query("SELECT Bunga, Denda, Jumlah FROM Anggota_Jasa_Tahunan WHERE Tahun=@p0 AND NoAnggota=99001", Date.Today.Year)
        Assert.Equal(1, jasa.Rows.Count)
        Assert.Equal({24000D, 500D, 24500D}, jasa.Rows(0).ItemArray.Select(Function(v) CDec(v)).ToArray())
    End Sub

    ' ---- Start-up checks ----
    <Fact>
    Public Sub Startup_reads_company_officers_and_version_and_offers_the_upgrade_of_an_older_database()
        Using d As New Dialogs
            Dim m = Mdi()
            ' The footer shows the company name from the System table, and the footer user ID
            ' shows the logged-in user.
            Assert.Equal(CStr(Scalar("SELECT NamaPerusahaan FROM System")), m.FooterLicence.Text)
            Assert.Equal(SP._Module.User_ID, m.FooterUserID.Text)
            Assert.Equal("20.18", SP._Module.DBVer)
            Assert.False(m.Master_Bank_Sampah.Visible)
            ' A database older than the program: the upgrade is offered; No leaves it as it is.
            Dim db = UpgradeCopy()
            Try
                d.Answer = DialogResult.No
                ' CEK_VER is called directly on the open window, the same check its first Show
                ' runs, now against the older copy.
                m.CEK_VER()
                Assert.Equal("Versi Aplikasi Lebih Besar Dari Versi Database. Upgrade Database Sekarang?", d.Last)
                ' With No, the copy's version stays at 20.10.
                Assert.Equal("20.10", CStr(Fx.Db.Query(db, "SELECT DB_Ver FROM Ver").Rows(0)(0)))
                d.Answer = DialogResult.Yes
                m.CEK_VER()
                ' With Yes, the upgrade runs and the copy reaches 20.18, the version the program
                ' reported above.
                Assert.Equal("20.18", CStr(Fx.Db.Query(db, "SELECT DB_Ver FROM Ver").Rows(0)(0)))
                ' Closes the upgrade window that the Yes answer left open.
                F.DB_Upgrade.OKButton.PerformClick()
            Finally
                SP.My.MySettings.Default.DBName = "SPKSP"
            End Try
        End Using
    End Sub

    ' ---- Change own password, switch mode, log out ----
    <Fact>
    Public Sub Password_is_changed_only_with_the_old_one_then_log_out_and_switch_mode()
        ' A throwaway administrator with a known old password, so the test can change the password
        ' without touching admin's.
        Fx.Exec("INSERT INTO Users (User_ID, UserName, Password, [Level]) VALUES ('MST3', 'mst3', 'lama', 'Administrator')")
        LogIn("mst3", "lama")
        Using d As New Dialogs
            Dim m = Mdi()
            m.ToolStripMenuItem31.PerformClick()
            Dim u = F.UbahPassword
            ' The wrong old password is tried first. The mismatched confirmation comes next, and
            ' only the third save may succeed.
            u.txtPasswordLama.Text = "salah"
            u.txtPasswordBaru.Text = "baru"
            u.txtKonfirmasi.Text = "baru"
            u.btnSimpan.PerformClick()
            Assert.Equal("Password Lama Salah", d.Last)
            u.txtPasswordLama.Text = "lama"
            u.txtKonfirmasi.Text = "beda"
            u.btnSimpan.PerformClick()
            Assert.Equal("Password Baru Kosong Atau Tidak Sama", d.Last)
            u.txtKonfirmasi.Text = "baru"
            u.btnSimpan.PerformClick()
            ' On failure, the message shows the user ID, every recorded message and the stored
            ' password, to tell which step refused.
            Assert.True("Password Berhasil Diubah" = d.Last, SP._Module.User_ID & "|" & String.Join("|", d.Texts) & "|" & CStr(Scalar("SELECT Password FROM Users WHERE User_ID='MST3'")))
            Assert.Equal("baru", CStr(Scalar("SELECT Password FROM Users WHERE User_ID='MST3'")))
            ' Switch to Basic and back.
            m.btnSwitch.PerformClick()
            ' Switching hides the Advance window and shows Menu_Utama. Switching back from
            ' Menu_Utama must restore "Advance" mode.
            Assert.False(m.Visible)
            Assert.True(F.Menu_Utama.Visible)
            F.Menu_Utama.btnSwitch.PerformClick()
            Assert.True(F.MDI_Parent.Visible)
            Assert.Equal("Advance", SP._Module.Mode)
            ' Log out: no backup question, the login form comes back empty.
            Dim n = d.Texts.Count
            F.MDI_Parent.btnLogout.PerformClick()
            Assert.True(F.Login.Visible)
            Assert.Equal("", F.Login.txtUser.Text)
            Assert.Equal(n, d.Texts.Count)
        End Using
        ' Logging in with the new password proves the change took effect. Admin then logs in again
        ' for the following tests.
        LogIn("mst3", "baru")
        LogIn()
    End Sub

    ' ---- Exit with backup: the question comes first, Cancel stays in the program ----
    ' (Yes and No end the process with End, which a test run cannot survive.)
    <Fact>
    Public Sub Exit_asks_for_the_backup_and_cancel_keeps_the_program_open()
        Basic()
        Using d As New Dialogs
            ' Cancel is the one answer that keeps the process running, so it is the only one this
            ' test can use.
            d.Answer = DialogResult.Cancel
            F.Menu_Utama.btnKeluar.PerformClick()
            Assert.Equal("Backup Database ?", d.Last)
            Assert.True(F.Menu_Utama.Visible)
            ' The Advance window's Exit asks the same backup question, and Cancel leaves that
            ' window open too.
            Mdi().ExitToolStripMenuItem.PerformClick()
            Assert.Equal("Backup Database ?", d.Last)
            Assert.True(F.MDI_Parent.Visible)
        End Using
    End Sub

    ' ---- Settings ----
    <Fact>
    Public Sub Settings_are_saved_to_the_table_and_the_settings_file_and_read_back()
        Basic()
        Dim img = Path.Combine(Fx.Output, "mst-back.bmp")
        ' A 4x4 bitmap serves as the file the background-image picker returns.
        Using b As New Drawing.Bitmap(4, 4)
            b.Save(img, Drawing.Imaging.ImageFormat.Bmp)
        End Using
        ' The settings file outlives the run: what the test changes is put back at the end.
        Dim s = SP.My.MySettings.Default
        ' Saves the four settings the test changes, so the end of the test can write them back to
        ' the settings file.
        Dim kept = {s.Kota, s.BckImage, s.Layout, s.Backup}
        ' Every file dialog opened while this block runs is answered with the bitmap's path.
        Using d As New Dialogs, c As New CommonDialogs(img)
            F.Menu_Utama.btnTools.PerformClick()
            F.Menu_Tools.btnSetting.PerformClick()
            Dim st = F.Settings
            ' The savings tax opens at the shipped 20.00.
            Assert.Equal("20.00", st.txtTBS_Pajak.Text)
            st.txtKota.Text = "MST Kota"
            st.txtTBS_Pajak.Text = "15"
            st.txtBackup.Text = Fx.Output
            ' Ticking SMS enables its settings button, and unticking it later disables the button
            ' again.
            st.chkSMS.Checked = True
            Assert.True(st.btnFSMS.Enabled)
            st.btnFSMS.PerformClick()
            Assert.True(F.F_SMS.Visible)
            F.F_SMS.Close()
            ' The tiered-interest button is on the TBS tab, so that tab is selected before the
            ' click and the main tab afterwards.
            st.TabControl.SelectedTab = st.Tab_TBS
            st.btnBungaBertingkat.PerformClick()
            Assert.True(F.TBS_BungaBertingkat.Visible)
            F.TBS_BungaBertingkat.Close()
            st.TabControl.SelectedTab = st.TabMain
            st.chkSMS.Checked = False
            Assert.False(st.btnFSMS.Enabled)
            st.cboLayout.Text = "Center"
            ' Picking a layout applies it to the MDI window at once, before any save.
            Assert.Equal(ImageLayout.Center, F.MDI_Parent.BackgroundImageLayout)
            st.btnOpen3.PerformClick()
            Assert.Equal(img, st.txtBackImage.Text)
            st.btnColor.PerformClick()
            st.btnOpen2.PerformClick()
            ' Three dialogs were answered: the image picker, the colour dialog and the dialog
            ' behind btnOpen2.
            Assert.Equal(3, c.Answered)
            st.btnSave.PerformClick()
            Assert.Equal("Setting Tersimpan", d.Last)
            st.Close()
            ' The tax rate goes to the My_Setting table, while city, image and layout go to the
            ' settings file, as the checks after Reload show.
            Assert.Equal(15D, CDec(Scalar("SELECT TBS_Pajak FROM My_Setting")))
            ' A restart reads the settings file again.
            SP.My.MySettings.Default.Reload()
            Assert.Equal("MST Kota", SP.My.MySettings.Default.Kota)
            Assert.Equal(img, SP.My.MySettings.Default.BckImage)
            Assert.Equal("Center", SP.My.MySettings.Default.Layout)
            F.Menu_Tools.btnSetting.PerformClick()
            Assert.Equal("MST Kota", F.Settings.txtKota.Text)
            ' The stored 15 is shown formatted with two decimals.
            Assert.Equal("15.00", F.Settings.txtTBS_Pajak.Text)
            ' The savings tax goes back to the shipped 20%, which other classes' interest runs expect.
            F.Settings.txtTBS_Pajak.Text = "20"
            F.Settings.btnSave.PerformClick()
            F.Settings.Close()
            F.Menu_Tools.btnBack.PerformClick()
        End Using
        ' Writes the kept values back and saves, so the settings file ends as it was before the
        ' test.
        s.Kota = kept(0) : s.BckImage = kept(1) : s.Layout = kept(2) : s.Backup = kept(3)
        s.Save()
    End Sub

    ' ---- Server connection and attach ----
    <Fact>
    Public Sub Server_test_refuses_a_wrong_password_and_saves_a_working_connection_then_attaches_a_file()
        Basic()
        Using d As New Dialogs
            F.Menu_Utama.btnTools.PerformClick()
            F.Menu_Tools.btnServerSetting.PerformClick()
            Dim sv = F.Server
            ' The server form opens filled from the current connection: this server and the SPKSP
            ' database.
            Assert.Equal(Fx.Db.Server, sv.cmbServer.Text)
            Assert.Equal("SPKSP", sv.cboDBName.Text)
            ' A wrong password must make the connection test fail before the correct one succeeds.
            sv.txtPassword.Text = "salah"
            sv.btnTest.PerformClick()
            Assert.StartsWith("Koneksi Gagal", d.Last)
            sv.txtPassword.Text = StandIn.Password
            sv.btnTest.PerformClick()
            Assert.Equal("Koneksi Sukses", d.Last)
            sv.btnSave.PerformClick()
            Assert.Equal("Pengaturan Tersimpan", d.Last)
            Assert.Equal(Fx.Db.Server, SP.My.MySettings.Default.Server)
            ' Attach: a copy of a database file, under a name of its own.
            Dim mdf = Path.Combine(Fx.Output, "MSTATT.mdf")
            ' Copies the first file in the server's data folder whose name starts with SPKSP, so
            ' the attach works on a file separate from the live database.
            File.Copy(Directory.GetFiles(Fx.Db.DataDir).First(Function(x) Path.GetFileName(x).StartsWith("SPKSP")), mdf, True)
            sv.btnAttach.PerformClick()
            Dim a = F.DB_Attach
            Assert.True(a.Visible)
            a.txtLocation.Text = mdf
            a.txtDBName.Text = "MSTATT"
            ' The attach form defaults to Windows Authentication and is switched to SQL Server
            ' login with the test password.
            Assert.Equal("Windows Authentication", a.cmbAuthentication.Text)
            a.cmbAuthentication.Text = "SQL Server Authentication"
            a.txtPassword.Text = StandIn.Password
            a.btnAttach.PerformClick()
            Assert.Equal("Attach Database Sukses", d.Last)
            ' A successful attach points the program at the new database. The admin row read from
            ' MSTATT shows the file's data came across.
            Assert.Equal("MSTATT", SP.My.MySettings.Default.DBName)
            Assert.Equal("admin", CStr(Fx.Db.Query("MSTATT", "SELECT User_ID FROM Users WHERE User_ID='admin'").Rows(0)(0)))
            ' Back to the test database; the splash checks the server again and asks for the login.
            SP.My.MySettings.Default.DBName = "SPKSP"
            Assert.True(WaitUntil(Function() F.Login.Visible))
        End Using
        ' Logs admin in again after that return to the Login form.
        LogIn()
    End Sub

    ' ---- Backup and restore ----
    <Fact>
    Public Sub A_restored_backup_brings_back_the_rows_it_held()
        Basic()
        ' The backup file name the dialog helper supplies to both the save and the open dialogs.
        Dim bak = Path.Combine(Fx.Output, "MST-backup.Bak")
        ' A row that exists at backup time, so the restore can be judged by what it brings back.
        Fx.Exec("INSERT INTO Wilayah (Kode, Wilayah, Banjar, Kelihan) VALUES ('MS6', 'Sebelum', '', '')")
        Using d As New Dialogs, c As New CommonDialogs(bak)
            F.Menu_Utama.btnTools.PerformClick()
            F.Menu_Tools.btnDatabaseMaintenance.PerformClick()
            F.DB_Maintenance.cmbbackup.PerformClick()
            Assert.Equal("All Process Successfully Done", d.Last)
            Assert.True(File.Exists(bak))
            ' Changes made after the backup: MS6 renamed and MS7 added. The restore must undo
            ' both.
            Fx.Exec("UPDATE Wilayah SET Wilayah='Sesudah' WHERE Kode='MS6'")
            Fx.Exec("INSERT INTO Wilayah (Kode, Wilayah, Banjar, Kelihan) VALUES ('MS7', 'Baru', '', '')")
            F.DB_Maintenance.cmdrestore.PerformClick()
            ' Two dialogs were answered, one for the backup and one for the restore.
            Assert.Equal(2, c.Answered)
            ' Every message recorded starts with "All Process", so neither step reported an error.
            Assert.DoesNotContain(d.Texts, Function(t) Not t.StartsWith("All Process"))
        End Using
        Assert.Equal("Sebelum", CStr(Scalar("SELECT Wilayah FROM Wilayah WHERE Kode='MS6'")))
        Assert.Equal(0, Fx.Query("SELECT * FROM Wilayah WHERE Kode='MS7'").Rows.Count)
    End Sub

    ' ---- Query runner ----
    <Fact>
    Public Sub Query_runner_executes_shows_rows_and_reports_errors()
        Basic()
        Using d As New Dialogs
            F.Menu_Utama.btnTools.PerformClick()
            F.Menu_Tools.btnDatabaseMaintenance.PerformClick()
            F.DB_Maintenance.btnQuery.PerformClick()
            Dim q = F.QueryRunner
            Assert.True(q.Visible)
            ' A non-query statement; the result text ends with "SUKSES".
            q.txtQuery.Text = "INSERT INTO Wilayah (Kode, Wilayah, Banjar, Kelihan) VALUES ('MSQ', 'Query', 'B', 'K')"
            q.btnExecute.PerformClick()
            Assert.EndsWith("SUKSES", q.txtResult.Text)
            ' With the grid option ticked, a SELECT shows its rows in the grid, and column 1 of
            ' the first row holds the region name.
            q.chkShowDG.Checked = True
            q.txtQuery.Text = "SELECT Kode, Wilayah FROM Wilayah WHERE Kode='MSQ'"
            q.btnExecute.PerformClick()
            Assert.True(q.DG.Visible)
            Assert.Equal("Query", CStr(q.DG.Item(1, 0).Value))
            ' A query on a missing table reports the error in the result text, which names that
            ' table.
            q.txtQuery.Text = "SELECT * FROM Tabel_Tidak_Ada"
            q.btnExecute.PerformClick()
            Assert.True(q.txtResult.Visible)
            Assert.Contains("Tabel_Tidak_Ada", q.txtResult.Text)
            q.Close()
        End Using
    End Sub

    ' ---- Database upgrade ----
    ' Run Database Update from the Basic menu, on a copy of the new database: it starts from the
    ' version the Basic start read and runs to its end; the tables and views the program reads keep
    ' their rows, and a save afterwards (the company profile, WA left empty) is in the activity log.
    <Fact>
    Public Sub Database_upgrade_from_basic_keeps_tables_views_and_the_activity_log()
        ' Closes Menu_Utama and clears DBVer. The next Basic call finds the Advance window still
        ' open, switches back, and Menu_Utama opens fresh and reads the version again.
        Mdi()
        F.Menu_Utama.Close()
        SP._Module.DBVer = Nothing
        Basic()
        Using d As New Dialogs
            Dim db = UpgradeCopy()
            ' Empties the copy's log, so the single Perusahaan entry found later must come from
            ' this test's save.
            Fx.Db.Exec(db, "DELETE FROM _LOG")
            ' Tables and views the program reads. Their row counts before and after the upgrade
            ' must match.
            Dim names = {"Users", "Akun_Daftar", "Aktiva_Jenis", "Sandi_Neraca", "SMS_Format", "MoPulPricelistPostpaid", "L_K",
                         "PIUTANG_B_Nasabah_Q", "TBS_Nasabah_Q", "TBJ_Nasabah_Q", "KRK_Nasabah_Q", "Piutang_B_Lunas", "Aktiva_Daftar_Q"}
            ' Counts the rows of each name on the copy. Comparing the two arrays shows no table or
            ' view lost rows.
            Dim rows = Function() names.Select(Function(n) Fx.Db.Query(db, "SELECT * FROM " & n).Rows.Count).ToArray()
            Dim before = rows()
            Try
                F.Menu_Utama.btnTools.PerformClick()
                F.Menu_Tools.btnDatabaseMaintenance.PerformClick()
                F.DB_Maintenance.btnUpdate_Database.PerformClick()
                Dim u = F.DB_Upgrade
                u.StartButton.PerformClick()
                ' The version read at the Basic start is 20.18, so the run goes from 20.18 to
                ' 20.18 and must report no errors.
                Assert.Contains("Upgrade Database 20.18 -> 20.18", u.RT2.Text)
                Assert.Contains("Selesai. Error: 0", u.RT2.Text)
                Assert.Equal("20.18", CStr(Fx.Db.Query(db, "SELECT DB_Ver FROM Ver").Rows(0)(0)))
                Assert.Equal(before, rows())
                u.OKButton.PerformClick()
                F.DB_Maintenance.Close()
                F.Menu_Tools.btnBack.PerformClick()
                ' An activated copy opens this from Master Data > Perusahaan (the trial blocks it).
                F.Vendors.Show()
                F.Vendors.txtWA.Text = ""
                F.Vendors.btnSimpan.PerformClick()
                ' The save must produce exactly one message. An empty WA field must not raise a
                ' warning.
                Assert.Equal({"Data Tersimpan"}, d.Texts.ToArray())
                Assert.Equal("", CStr(Fx.Db.Query(db, "SELECT WA FROM System").Rows(0)(0)))
                Assert.Equal(1, Fx.Db.Query(db, "SELECT * FROM _LOG WHERE Modul='Perusahaan'").Rows.Count)
                F.Vendors.Close()
            Finally
                SP.My.MySettings.Default.DBName = "SPKSP"
            End Try
        End Using
    End Sub

    ' ---- Import data and reset journals ----
    <Fact>
    Public Sub Import_adds_the_files_rows_and_reset_removes_only_unposted_journals_of_the_period()
        Dim csv = Path.Combine(Fx.Output, "mst-import.csv")
        Using d As New Dialogs, c As New CommonDialogs(csv)
            Mdi().mnuMaintenance.PerformClick()
            F.DB_Maintenance.btnImport.PerformClick()
            Dim im = F.Import_Data
            ' The header names a column TBLNasabah does not have, so the import must be refused
            ' and name that column.
            File.WriteAllLines(csv, {"No_ID;Nama_Nasabah;Salah", "99000101;MST Import 1;x"})
            im.cboTabel.Text = "TBLNasabah"
            im.btnBrowse.PerformClick()
            Assert.Equal(csv, im.txtFile.Text)
            im.btnImport.PerformClick()
            Assert.Equal("Kolom Salah Tidak Ada Pada Tabel TBLNasabah", d.Last)
            ' The second row leaves Alamat empty. The check at the end of the import shows an
            ' empty field is stored as NULL.
            File.WriteAllLines(csv, {"No_ID;Nama_Nasabah;Alamat", "99000101;MST Import 1;Jl. 1", "99000102;MST Import 2;"})
            im.btnImport.PerformClick()
            Assert.Equal("2 Baris Diimport Ke TBLNasabah", d.Last)
            Assert.Equal("Jl. 1", CStr(Scalar("SELECT Alamat FROM TBLNasabah WHERE No_ID='99000101'")))
            Assert.True(IsDBNull(Scalar("SELECT Alamat FROM TBLNasabah WHERE No_ID='99000102'")))
            im.Close()

            Dim day = New Date(1990, 1, 15)
            ' Three journal heads: an unposted one and a posted one in the period, and an unposted
            ' one a month later, outside it.
            Fx.Exec("INSERT INTO Jurnal_Head (No_Trx, Tanggal, Nominal, Posted) VALUES (9900000001, @p0, 100, 0), (9900000002, @p0, 200, 1), (9900000003, @p1, 300, 0)", day, day.AddMonths(1))
            ' Two detail lines belong to the unposted head and one to the posted head.
            Fx.Exec("INSERT INTO Jurnal_Detail (No_Trx, Tanggal, KodeAkun, Debet, Kredit, Posted) VALUES (9900000001, @p0, '1', 100, 0, 0), (9900000001, @p0, '2', 0, 100, 0), (9900000002, @p0, '1', 200, 0, 1)", day)
            Mdi().mnuMaintenance.PerformClick()
            F.DB_Maintenance.btnReset.PerformClick()
            Dim r = F.Reset_Jurnal
            r.dtDari.Value = New Date(1990, 1, 1)
            r.dtSampai.Value = New Date(1990, 1, 31)
            ' No at the confirmation leaves all three heads.
            d.Answer = DialogResult.No
            r.btnReset.PerformClick()
            Assert.Equal(3, Fx.Query("SELECT * FROM Jurnal_Head WHERE No_Trx >= 9900000001 AND No_Trx <= 9900000003").Rows.Count)
            d.Answer = DialogResult.Yes
            r.btnReset.PerformClick()
            ' Only the unposted head inside the period goes. The remaining detail is the posted
            ' head's line, because 3 lines minus the deleted head's 2 leaves 1.
            Assert.Equal("1 Jurnal Terhapus", d.Last)
            Assert.Equal({9900000002L, 9900000003L}, Fx.Query("SELECT No_Trx FROM Jurnal_Head WHERE No_Trx >= 9900000001 AND No_Trx <= 9900000003 ORDER BY No_Trx").Rows.Cast(Of DataRow).Select(Function(x) CLng(x(0))).ToArray())
            Assert.Equal(1, Fx.Query("SELECT * FROM Jurnal_Detail WHERE No_Trx >= 9900000001 AND No_Trx <= 9900000003").Rows.Count)
            r.Close()
        End Using
    End Sub

    ' ---- Activation and update check ----
    <Fact>
    Public Sub Activation_stays_on_trial_and_the_update_check_reports_no_connection()
        Basic()
        Using d As New Dialogs
            F.Menu_Utama.btnTools.PerformClick()
            F.Menu_Tools.btnAktivasi.PerformClick()
            Assert.True(F.Aktivasi.Visible)
            ' The activation form reports the trial status.
            Assert.Contains("Status : Uji Coba", F.Aktivasi.lblStatus.Text)
            F.Aktivasi.Close()
            F.Menu_Tools.btnBack.PerformClick()
            Mdi().CheckUpdateToolStripMenuItem.PerformClick()
            ' The update check reports a connection error, and the activation status is unchanged
            ' afterwards.
            Assert.Equal("Error Checking Update. Please Check Your Internet Connection", d.Last)
            Assert.Equal("Uji Coba", SP._Module.Status_Aktivasi)
        End Using
    End Sub

    ' ---- Activity log ----
    <Fact>
    Public Sub Activity_log_lists_what_the_other_screens_wrote()
        Using d As New Dialogs
            Dim m = Mdi()
            m.mnuPengurus.PerformClick()
            ' A save on the officers form writes a Pengurus entry to the activity log.
            F.Pengurus.txtSimpanan.Text = "MST Log"
            F.Pengurus.btnSimpan.PerformClick()
            F.Pengurus.Close()
            m.LogAktifitasMenuItem.PerformClick()
            ' Skips the grid's placeholder row for new entries.
            Dim rows = F.Log_List.DG.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
            ' The latest Pengurus entry must be an Edit by the current user, dated today.
            Dim last = rows.Last(Function(r) CStr(r.Cells("Modul").Value) = "Pengurus")
            Assert.Equal("Edit", CStr(last.Cells("Tindakan").Value))
            Assert.Equal(SP._Module.User_ID, CStr(last.Cells("User_ID").Value))
            Assert.Equal(Date.Today, CDate(last.Cells("Tanggal").Value).Date)
            F.Log_List.Close()
        End Using
    End Sub

    ' ---- Help, on-screen keyboard, Telegram installer: none of them is on this machine ----
    <Fact>
    Public Sub Help_keyboard_and_installer_report_or_swallow_the_missing_programs()
        LogIn()
        Using d As New Dialogs
            Dim m = Mdi()
            ' Baseline count: each of the three menu items must add exactly one message.
            Dim n = d.Texts.Count
            m.OSKToolStripMenuItem.PerformClick()
            ' The on-screen keyboard failure is reported with the handler's name at the start of
            ' the text.
            Assert.StartsWith("OSKToolStripMenuItem_Click ", d.Last)
            m.InstallTelegramBOTToolStripMenuItem.PerformClick()
            Assert.Equal(n + 1, d.Texts.Count)
            m.BantuanToolStripMenuItem.PerformClick()
            Assert.Equal(n + 2, d.Texts.Count)
            Assert.StartsWith("The help viewer could not load.", d.Last)
        End Using
    End Sub
End Class

' Test helper: answers the common dialogs (file, folder, colour) the program opens modally:
' a file dialog gets the given file name, each is accepted with its OK button.
Friend Class CommonDialogs
    Implements IDisposable

    ''' <summary>
    ''' Counts the dialogs acted upon. Tests compare it with the number of dialogs their steps
    ''' should open.
    ''' </summary>
    Public Answered As Integer
    Private ReadOnly FileName As String
    ''' <summary>
    ''' Dialog forms seen once but not yet answered.
    ''' </summary>
    Private ReadOnly Seen As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread. It keeps firing while a modal dialog runs its
    ''' own message loop, and that is what lets it answer the dialog.
    ''' </summary>
    Private WithEvents Tick As New Timer With {.Interval = 100}

    Public Sub New(fileName As String)
        Me.FileName = fileName
        Tick.Start()
    End Sub

    ''' <summary>
    ''' The declaring type is passed explicitly because GetField with NonPublic does not return
    ''' private fields declared on a base class. This matters for the FileDialog fields.
    ''' </summary>
    Private Shared Function Field(o As Object, t As Type, name As String) As Object
        Return t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(o)
    End Function

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        ' Iterates over a copy of OpenForms, because answering a dialog closes it and would change
        ' the collection during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "DialogForm" OrElse Not f.Visible Then Continue For
            ' Acted on at the second sighting, once the dialog has finished loading.
            If Seen.Add(f) Then Continue For
            ' Removed again, so a dialog form that appears later is also given two sightings.
            Seen.Remove(f)
            Dim owner = Field(f, f.GetType(), "owner")
            Answered += 1
            ' A file dialog gets the file name typed into its name box and its Open/Save button
            ' clicked. The other dialogs are closed with OK.
            If TypeOf owner Is FileDialog Then
                CType(Field(owner, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = FileName
                CType(Field(owner, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
            Else
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stops the timer, so dialogs opened after the Using block are no longer answered.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
        Tick.Dispose()
    End Sub
End Class
