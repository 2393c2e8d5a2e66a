Partial Class MDI_Parent
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI_Parent))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MasterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNasabah = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKredit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKreditBulanan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKRK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAlokasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSektor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKelompok = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSimpanan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJenisTBS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCALDATRO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJenisCALDATRO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeposito = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCALDATROTabel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Master_Bank_Sampah = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterDataSampahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterDataTabunganSampahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrasiKreditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktivaTetapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKolektor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHakAkses = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerusahaan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPengurus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWilayah = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPiutangTrx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPB_Transaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPB_TW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPB_Penyesuaian = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPBPerpanjang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKRKTrx_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKRKTrx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKRKBunga = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKRKPindah = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKRKPerpanjang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTabunganTrx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBS_Transaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBS_Bunga = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBS_Pindah = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBS_Tutup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCALDATROTrx_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCALDATROTrx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCALDATROBunga = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCALDATROPerpanjang = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoDebetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDepositoTrx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBJ_Transaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBJ_Bunga = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBJ_Bunga_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBJPerpanjang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTBJPerubahan = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankSampahmnuTransaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSBlastToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarInternetBankingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPOBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAkuntansiTrx = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProsesJurnalHarianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBKM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBKK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMUT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNonKas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuto_Trx = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPiutangLap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_Nasabah = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortByNoRekeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortBySaldoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNasabahPeriodicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNasabahPerWilayahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_Nasabah_Jaminan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_Realisasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_Nominatif = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_Angsuran = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemuaNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerWilayahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RekapPerKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailPerKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_JT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLPB_Tunggakan = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByKlasifikasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupByWilayahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTunggakanByNoRek = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTunggakanByLama = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTunggakanByJumlah = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagihanDanPembayaranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrystalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPeringatanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlasifikasiKreditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SektorKreditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RekapToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlokasiKreditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RekapToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KreditLunasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabunganWajibKreditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarSaldoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenarikanTabunganWajibToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLKRK = New System.Windows.Forms.ToolStripMenuItem()
        Me.CetakRekeningKoranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NasabahJatuhTempoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NasabahOverLimitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTabunganLap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBS_Nasabah = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortByNoRekeningToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortBySaldoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNasabahPerWilayahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBS_NasabahKolektor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBS_Transaksi = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemuaNasabahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerNasabahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerUserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerWilayahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KolektifPerKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RekapTransaksiKolektifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBS_Bunga = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenutupanTabunganToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabunganBaruToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerWilayahToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NasabahJatuhTempoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDepositoLap = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBJ_Nasabah = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBJ_Bunga = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLTBJ_JT = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenerimaanDepositoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenarikanDepositoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankSampahLaporanMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiPerNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NasabahUlangTahunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAkuntansiLap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLAJUM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLABB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLAKeuangan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResmiDinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProsesLaporanKomparatifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetupSandi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetupSandiNeraca = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetupSandiRL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarAktivaTetapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPencarian = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAccountList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaldoAwal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoJurnal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTutupBuku = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBatalTutupBuku = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCrossCek = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetupLK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetupKlasifikasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuServerSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMaintenance = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktivasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstallTelegramBOTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BantuanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OSKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLogout = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSwitch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel11 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterUserID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblServerTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnRefresh = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.footerTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterLT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterLicence = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.footerWeb = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterCopyRight = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Foot = New System.Windows.Forms.Timer(Me.components)
        Me.Hlp = New System.Windows.Forms.HelpProvider()
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.TimerConnection = New System.Windows.Forms.Timer(Me.components)
        Me.TimerConnect = New System.Windows.Forms.Timer(Me.components)
        Me.xmpp_strip = New System.Windows.Forms.StatusStrip()
        Me.strip1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgStatus = New System.Windows.Forms.ToolStripSplitButton()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogAktifitasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.xmpp_strip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterDataToolStripMenuItem, Me.TransaksiToolStripMenuItem, Me.mnuAkuntansiTrx, Me.LaporanToolStripMenuItem, Me.mnuAkuntansiLap, Me.mnuTools, Me.BantuanToolStripMenuItem, Me.OSKToolStripMenuItem, Me.btnLogout, Me.btnSwitch, Me.ToolStripMenuItem31, Me.ExitToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1273, 32)
        Me.MenuStrip.TabIndex = 9
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MasterDataToolStripMenuItem
        '
        Me.MasterDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNasabah, Me.mnuKredit, Me.mnuSimpanan, Me.Master_Bank_Sampah, Me.AdministrasiKreditToolStripMenuItem, Me.AktivaTetapToolStripMenuItem, Me.mnuUser, Me.mnuWebUser, Me.mnuKolektor, Me.mnuHakAkses, Me.mnuPerusahaan, Me.mnuPengurus, Me.mnuWilayah})
        Me.MasterDataToolStripMenuItem.Image = CType(resources.GetObject("MasterDataToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MasterDataToolStripMenuItem.Name = "MasterDataToolStripMenuItem"
        Me.MasterDataToolStripMenuItem.Size = New System.Drawing.Size(106, 28)
        Me.MasterDataToolStripMenuItem.Text = "&Master Data"
        '
        'mnuNasabah
        '
        Me.mnuNasabah.Image = CType(resources.GetObject("mnuNasabah.Image"), System.Drawing.Image)
        Me.mnuNasabah.Name = "mnuNasabah"
        Me.mnuNasabah.Size = New System.Drawing.Size(182, 30)
        Me.mnuNasabah.Text = "Nasabah"
        '
        'mnuKredit
        '
        Me.mnuKredit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKreditBulanan, Me.mnuKRK, Me.mnuAlokasi, Me.mnuSektor, Me.mnuKelompok})
        Me.mnuKredit.Image = CType(resources.GetObject("mnuKredit.Image"), System.Drawing.Image)
        Me.mnuKredit.Name = "mnuKredit"
        Me.mnuKredit.Size = New System.Drawing.Size(182, 30)
        Me.mnuKredit.Text = "Kredit"
        '
        'mnuKreditBulanan
        '
        Me.mnuKreditBulanan.Image = CType(resources.GetObject("mnuKreditBulanan.Image"), System.Drawing.Image)
        Me.mnuKreditBulanan.Name = "mnuKreditBulanan"
        Me.mnuKreditBulanan.Size = New System.Drawing.Size(199, 30)
        Me.mnuKreditBulanan.Text = "Kredit Bulanan/Harian"
        '
        'mnuKRK
        '
        Me.mnuKRK.Image = CType(resources.GetObject("mnuKRK.Image"), System.Drawing.Image)
        Me.mnuKRK.Name = "mnuKRK"
        Me.mnuKRK.Size = New System.Drawing.Size(199, 30)
        Me.mnuKRK.Text = "Kredit Rekening Koran"
        '
        'mnuAlokasi
        '
        Me.mnuAlokasi.Image = CType(resources.GetObject("mnuAlokasi.Image"), System.Drawing.Image)
        Me.mnuAlokasi.Name = "mnuAlokasi"
        Me.mnuAlokasi.Size = New System.Drawing.Size(199, 30)
        Me.mnuAlokasi.Text = "Alokasi Kredit"
        '
        'mnuSektor
        '
        Me.mnuSektor.Image = CType(resources.GetObject("mnuSektor.Image"), System.Drawing.Image)
        Me.mnuSektor.Name = "mnuSektor"
        Me.mnuSektor.Size = New System.Drawing.Size(199, 30)
        Me.mnuSektor.Text = "Sektor Kredit"
        '
        'mnuKelompok
        '
        Me.mnuKelompok.Image = CType(resources.GetObject("mnuKelompok.Image"), System.Drawing.Image)
        Me.mnuKelompok.Name = "mnuKelompok"
        Me.mnuKelompok.Size = New System.Drawing.Size(199, 30)
        Me.mnuKelompok.Text = "Kelompok Kredit"
        '
        'mnuSimpanan
        '
        Me.mnuSimpanan.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTBS, Me.mnuJenisTBS, Me.mnuCALDATRO, Me.mnuJenisCALDATRO, Me.mnuDeposito, Me.mnuCALDATROTabel})
        Me.mnuSimpanan.Image = CType(resources.GetObject("mnuSimpanan.Image"), System.Drawing.Image)
        Me.mnuSimpanan.Name = "mnuSimpanan"
        Me.mnuSimpanan.Size = New System.Drawing.Size(182, 30)
        Me.mnuSimpanan.Text = "Simpanan"
        '
        'mnuTBS
        '
        Me.mnuTBS.Image = CType(resources.GetObject("mnuTBS.Image"), System.Drawing.Image)
        Me.mnuTBS.Name = "mnuTBS"
        Me.mnuTBS.Size = New System.Drawing.Size(287, 30)
        Me.mnuTBS.Text = "Tabungan"
        '
        'mnuJenisTBS
        '
        Me.mnuJenisTBS.Image = CType(resources.GetObject("mnuJenisTBS.Image"), System.Drawing.Image)
        Me.mnuJenisTBS.Name = "mnuJenisTBS"
        Me.mnuJenisTBS.Size = New System.Drawing.Size(287, 30)
        Me.mnuJenisTBS.Text = "Jenis Tabungan"
        '
        'mnuCALDATRO
        '
        Me.mnuCALDATRO.Image = CType(resources.GetObject("mnuCALDATRO.Image"), System.Drawing.Image)
        Me.mnuCALDATRO.Name = "mnuCALDATRO"
        Me.mnuCALDATRO.Size = New System.Drawing.Size(287, 30)
        Me.mnuCALDATRO.Text = "Tabungan Berjangka"
        '
        'mnuJenisCALDATRO
        '
        Me.mnuJenisCALDATRO.Image = CType(resources.GetObject("mnuJenisCALDATRO.Image"), System.Drawing.Image)
        Me.mnuJenisCALDATRO.Name = "mnuJenisCALDATRO"
        Me.mnuJenisCALDATRO.Size = New System.Drawing.Size(287, 30)
        Me.mnuJenisCALDATRO.Text = "Jenis Tabungan Berjangka"
        '
        'mnuDeposito
        '
        Me.mnuDeposito.Image = CType(resources.GetObject("mnuDeposito.Image"), System.Drawing.Image)
        Me.mnuDeposito.Name = "mnuDeposito"
        Me.mnuDeposito.Size = New System.Drawing.Size(287, 30)
        Me.mnuDeposito.Text = "Deposito"
        '
        'mnuCALDATROTabel
        '
        Me.mnuCALDATROTabel.Image = CType(resources.GetObject("mnuCALDATROTabel.Image"), System.Drawing.Image)
        Me.mnuCALDATROTabel.Name = "mnuCALDATROTabel"
        Me.mnuCALDATROTabel.Size = New System.Drawing.Size(287, 30)
        Me.mnuCALDATROTabel.Text = "Tabel Perhitungan Tabungan Berjangka"
        '
        'Master_Bank_Sampah
        '
        Me.Master_Bank_Sampah.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterDataSampahToolStripMenuItem, Me.MasterDataTabunganSampahToolStripMenuItem})
        Me.Master_Bank_Sampah.Image = CType(resources.GetObject("Master_Bank_Sampah.Image"), System.Drawing.Image)
        Me.Master_Bank_Sampah.Name = "Master_Bank_Sampah"
        Me.Master_Bank_Sampah.Size = New System.Drawing.Size(182, 30)
        Me.Master_Bank_Sampah.Text = "Bank Sampah"
        '
        'MasterDataSampahToolStripMenuItem
        '
        Me.MasterDataSampahToolStripMenuItem.Name = "MasterDataSampahToolStripMenuItem"
        Me.MasterDataSampahToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.MasterDataSampahToolStripMenuItem.Text = "Master Data Sampah"
        '
        'MasterDataTabunganSampahToolStripMenuItem
        '
        Me.MasterDataTabunganSampahToolStripMenuItem.Name = "MasterDataTabunganSampahToolStripMenuItem"
        Me.MasterDataTabunganSampahToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.MasterDataTabunganSampahToolStripMenuItem.Text = "Master Data Tabungan Sampah"
        '
        'AdministrasiKreditToolStripMenuItem
        '
        Me.AdministrasiKreditToolStripMenuItem.Image = CType(resources.GetObject("AdministrasiKreditToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdministrasiKreditToolStripMenuItem.Name = "AdministrasiKreditToolStripMenuItem"
        Me.AdministrasiKreditToolStripMenuItem.Size = New System.Drawing.Size(182, 30)
        Me.AdministrasiKreditToolStripMenuItem.Text = "Administrasi Kredit"
        '
        'AktivaTetapToolStripMenuItem
        '
        Me.AktivaTetapToolStripMenuItem.Image = CType(resources.GetObject("AktivaTetapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktivaTetapToolStripMenuItem.Name = "AktivaTetapToolStripMenuItem"
        Me.AktivaTetapToolStripMenuItem.Size = New System.Drawing.Size(182, 30)
        Me.AktivaTetapToolStripMenuItem.Text = "Aktiva Tetap"
        Me.AktivaTetapToolStripMenuItem.Visible = False
        '
        'mnuUser
        '
        Me.mnuUser.Image = CType(resources.GetObject("mnuUser.Image"), System.Drawing.Image)
        Me.mnuUser.Name = "mnuUser"
        Me.mnuUser.Size = New System.Drawing.Size(182, 30)
        Me.mnuUser.Text = "Users"
        '
        'mnuWebUser
        '
        Me.mnuWebUser.Image = CType(resources.GetObject("mnuWebUser.Image"), System.Drawing.Image)
        Me.mnuWebUser.Name = "mnuWebUser"
        Me.mnuWebUser.Size = New System.Drawing.Size(182, 30)
        Me.mnuWebUser.Text = "Web Users"
        '
        'mnuKolektor
        '
        Me.mnuKolektor.Image = CType(resources.GetObject("mnuKolektor.Image"), System.Drawing.Image)
        Me.mnuKolektor.Name = "mnuKolektor"
        Me.mnuKolektor.Size = New System.Drawing.Size(182, 30)
        Me.mnuKolektor.Text = "Kolektor"
        '
        'mnuHakAkses
        '
        Me.mnuHakAkses.Image = CType(resources.GetObject("mnuHakAkses.Image"), System.Drawing.Image)
        Me.mnuHakAkses.Name = "mnuHakAkses"
        Me.mnuHakAkses.Size = New System.Drawing.Size(182, 30)
        Me.mnuHakAkses.Text = "Hak Akses"
        '
        'mnuPerusahaan
        '
        Me.mnuPerusahaan.Image = CType(resources.GetObject("mnuPerusahaan.Image"), System.Drawing.Image)
        Me.mnuPerusahaan.Name = "mnuPerusahaan"
        Me.mnuPerusahaan.Size = New System.Drawing.Size(182, 30)
        Me.mnuPerusahaan.Text = "Perusahaan"
        '
        'mnuPengurus
        '
        Me.mnuPengurus.Image = CType(resources.GetObject("mnuPengurus.Image"), System.Drawing.Image)
        Me.mnuPengurus.Name = "mnuPengurus"
        Me.mnuPengurus.Size = New System.Drawing.Size(182, 30)
        Me.mnuPengurus.Text = "Pengurus"
        '
        'mnuWilayah
        '
        Me.mnuWilayah.Image = CType(resources.GetObject("mnuWilayah.Image"), System.Drawing.Image)
        Me.mnuWilayah.Name = "mnuWilayah"
        Me.mnuWilayah.Size = New System.Drawing.Size(182, 30)
        Me.mnuWilayah.Text = "Wilayah"
        '
        'TransaksiToolStripMenuItem
        '
        Me.TransaksiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPiutangTrx, Me.mnuKRKTrx_All, Me.mnuTabunganTrx, Me.mnuCALDATROTrx_All, Me.mnuDepositoTrx, Me.BankSampahmnuTransaksi, Me.SMSBlastToolStripMenuItem, Me.DaftarInternetBankingToolStripMenuItem, Me.PPOBToolStripMenuItem})
        Me.TransaksiToolStripMenuItem.Image = CType(resources.GetObject("TransaksiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TransaksiToolStripMenuItem.Name = "TransaksiToolStripMenuItem"
        Me.TransaksiToolStripMenuItem.Size = New System.Drawing.Size(90, 28)
        Me.TransaksiToolStripMenuItem.Text = "&Transaksi"
        '
        'mnuPiutangTrx
        '
        Me.mnuPiutangTrx.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPB_Transaksi, Me.mnuPB_TW, Me.mnuPB_Penyesuaian, Me.mnuPBPerpanjang})
        Me.mnuPiutangTrx.Image = CType(resources.GetObject("mnuPiutangTrx.Image"), System.Drawing.Image)
        Me.mnuPiutangTrx.Name = "mnuPiutangTrx"
        Me.mnuPiutangTrx.Size = New System.Drawing.Size(259, 30)
        Me.mnuPiutangTrx.Text = "&Kredit"
        '
        'mnuPB_Transaksi
        '
        Me.mnuPB_Transaksi.Image = CType(resources.GetObject("mnuPB_Transaksi.Image"), System.Drawing.Image)
        Me.mnuPB_Transaksi.Name = "mnuPB_Transaksi"
        Me.mnuPB_Transaksi.Size = New System.Drawing.Size(256, 30)
        Me.mnuPB_Transaksi.Text = "Penerimaan &Angsuran"
        '
        'mnuPB_TW
        '
        Me.mnuPB_TW.Image = CType(resources.GetObject("mnuPB_TW.Image"), System.Drawing.Image)
        Me.mnuPB_TW.Name = "mnuPB_TW"
        Me.mnuPB_TW.Size = New System.Drawing.Size(256, 30)
        Me.mnuPB_TW.Text = "Penarikan Tabungan &Wajib"
        '
        'mnuPB_Penyesuaian
        '
        Me.mnuPB_Penyesuaian.Image = CType(resources.GetObject("mnuPB_Penyesuaian.Image"), System.Drawing.Image)
        Me.mnuPB_Penyesuaian.Name = "mnuPB_Penyesuaian"
        Me.mnuPB_Penyesuaian.Size = New System.Drawing.Size(256, 30)
        Me.mnuPB_Penyesuaian.Text = "Penyesuaian Data Nasabah Lama"
        '
        'mnuPBPerpanjang
        '
        Me.mnuPBPerpanjang.Image = CType(resources.GetObject("mnuPBPerpanjang.Image"), System.Drawing.Image)
        Me.mnuPBPerpanjang.Name = "mnuPBPerpanjang"
        Me.mnuPBPerpanjang.Size = New System.Drawing.Size(256, 30)
        Me.mnuPBPerpanjang.Text = "Perpanjangan"
        '
        'mnuKRKTrx_All
        '
        Me.mnuKRKTrx_All.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKRKTrx, Me.mnuKRKBunga, Me.mnuKRKPindah, Me.mnuKRKPerpanjang})
        Me.mnuKRKTrx_All.Image = CType(resources.GetObject("mnuKRKTrx_All.Image"), System.Drawing.Image)
        Me.mnuKRKTrx_All.Name = "mnuKRKTrx_All"
        Me.mnuKRKTrx_All.Size = New System.Drawing.Size(259, 30)
        Me.mnuKRKTrx_All.Text = "Kredit Rekening Koran"
        '
        'mnuKRKTrx
        '
        Me.mnuKRKTrx.Image = CType(resources.GetObject("mnuKRKTrx.Image"), System.Drawing.Image)
        Me.mnuKRKTrx.Name = "mnuKRKTrx"
        Me.mnuKRKTrx.Size = New System.Drawing.Size(328, 30)
        Me.mnuKRKTrx.Text = "Transaksi"
        '
        'mnuKRKBunga
        '
        Me.mnuKRKBunga.Image = CType(resources.GetObject("mnuKRKBunga.Image"), System.Drawing.Image)
        Me.mnuKRKBunga.Name = "mnuKRKBunga"
        Me.mnuKRKBunga.Size = New System.Drawing.Size(328, 30)
        Me.mnuKRKBunga.Text = "Proses Bunga RC, Bunga Giro dan Administrasi"
        '
        'mnuKRKPindah
        '
        Me.mnuKRKPindah.Image = CType(resources.GetObject("mnuKRKPindah.Image"), System.Drawing.Image)
        Me.mnuKRKPindah.Name = "mnuKRKPindah"
        Me.mnuKRKPindah.Size = New System.Drawing.Size(328, 30)
        Me.mnuKRKPindah.Text = "Pindahkan Saldo Bulan Lalu"
        '
        'mnuKRKPerpanjang
        '
        Me.mnuKRKPerpanjang.Image = CType(resources.GetObject("mnuKRKPerpanjang.Image"), System.Drawing.Image)
        Me.mnuKRKPerpanjang.Name = "mnuKRKPerpanjang"
        Me.mnuKRKPerpanjang.Size = New System.Drawing.Size(328, 30)
        Me.mnuKRKPerpanjang.Text = "Perpanjang dan Tambah Limit Kredit"
        '
        'mnuTabunganTrx
        '
        Me.mnuTabunganTrx.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTBS_Transaksi, Me.mnuTBS_Bunga, Me.mnuTBS_Pindah, Me.mnuTBS_Tutup})
        Me.mnuTabunganTrx.Image = CType(resources.GetObject("mnuTabunganTrx.Image"), System.Drawing.Image)
        Me.mnuTabunganTrx.Name = "mnuTabunganTrx"
        Me.mnuTabunganTrx.Size = New System.Drawing.Size(259, 30)
        Me.mnuTabunganTrx.Text = "&Tabungan"
        '
        'mnuTBS_Transaksi
        '
        Me.mnuTBS_Transaksi.Image = CType(resources.GetObject("mnuTBS_Transaksi.Image"), System.Drawing.Image)
        Me.mnuTBS_Transaksi.Name = "mnuTBS_Transaksi"
        Me.mnuTBS_Transaksi.Size = New System.Drawing.Size(334, 30)
        Me.mnuTBS_Transaksi.Text = "&Transaksi"
        '
        'mnuTBS_Bunga
        '
        Me.mnuTBS_Bunga.Image = CType(resources.GetObject("mnuTBS_Bunga.Image"), System.Drawing.Image)
        Me.mnuTBS_Bunga.Name = "mnuTBS_Bunga"
        Me.mnuTBS_Bunga.Size = New System.Drawing.Size(334, 30)
        Me.mnuTBS_Bunga.Text = "Proses &Bunga, Pajak dan Administrasi Tabungan"
        '
        'mnuTBS_Pindah
        '
        Me.mnuTBS_Pindah.Image = CType(resources.GetObject("mnuTBS_Pindah.Image"), System.Drawing.Image)
        Me.mnuTBS_Pindah.Name = "mnuTBS_Pindah"
        Me.mnuTBS_Pindah.Size = New System.Drawing.Size(334, 30)
        Me.mnuTBS_Pindah.Text = "&Pindahkan Saldo Bulan Lalu"
        '
        'mnuTBS_Tutup
        '
        Me.mnuTBS_Tutup.Image = CType(resources.GetObject("mnuTBS_Tutup.Image"), System.Drawing.Image)
        Me.mnuTBS_Tutup.Name = "mnuTBS_Tutup"
        Me.mnuTBS_Tutup.Size = New System.Drawing.Size(334, 30)
        Me.mnuTBS_Tutup.Text = "Penutupan Tabungan Dengan Kriteria Tertentu"
        '
        'mnuCALDATROTrx_All
        '
        Me.mnuCALDATROTrx_All.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCALDATROTrx, Me.mnuCALDATROBunga, Me.mnuCALDATROPerpanjang, Me.AutoDebetToolStripMenuItem})
        Me.mnuCALDATROTrx_All.Image = CType(resources.GetObject("mnuCALDATROTrx_All.Image"), System.Drawing.Image)
        Me.mnuCALDATROTrx_All.Name = "mnuCALDATROTrx_All"
        Me.mnuCALDATROTrx_All.Size = New System.Drawing.Size(259, 30)
        Me.mnuCALDATROTrx_All.Text = "Tabungan &Berjangka"
        '
        'mnuCALDATROTrx
        '
        Me.mnuCALDATROTrx.Image = CType(resources.GetObject("mnuCALDATROTrx.Image"), System.Drawing.Image)
        Me.mnuCALDATROTrx.Name = "mnuCALDATROTrx"
        Me.mnuCALDATROTrx.Size = New System.Drawing.Size(226, 30)
        Me.mnuCALDATROTrx.Text = "&Transaksi"
        '
        'mnuCALDATROBunga
        '
        Me.mnuCALDATROBunga.Image = CType(resources.GetObject("mnuCALDATROBunga.Image"), System.Drawing.Image)
        Me.mnuCALDATROBunga.Name = "mnuCALDATROBunga"
        Me.mnuCALDATROBunga.Size = New System.Drawing.Size(226, 30)
        Me.mnuCALDATROBunga.Text = "&Bunga Tabungan Berjangka"
        '
        'mnuCALDATROPerpanjang
        '
        Me.mnuCALDATROPerpanjang.Image = CType(resources.GetObject("mnuCALDATROPerpanjang.Image"), System.Drawing.Image)
        Me.mnuCALDATROPerpanjang.Name = "mnuCALDATROPerpanjang"
        Me.mnuCALDATROPerpanjang.Size = New System.Drawing.Size(226, 30)
        Me.mnuCALDATROPerpanjang.Text = "Perpanjangan"
        '
        'AutoDebetToolStripMenuItem
        '
        Me.AutoDebetToolStripMenuItem.Image = CType(resources.GetObject("AutoDebetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutoDebetToolStripMenuItem.Name = "AutoDebetToolStripMenuItem"
        Me.AutoDebetToolStripMenuItem.Size = New System.Drawing.Size(226, 30)
        Me.AutoDebetToolStripMenuItem.Text = "Proses Auto Debet"
        '
        'mnuDepositoTrx
        '
        Me.mnuDepositoTrx.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTBJ_Transaksi, Me.mnuTBJ_Bunga, Me.mnuTBJ_Bunga_List, Me.mnuTBJPerpanjang, Me.mnuTBJPerubahan})
        Me.mnuDepositoTrx.Image = CType(resources.GetObject("mnuDepositoTrx.Image"), System.Drawing.Image)
        Me.mnuDepositoTrx.Name = "mnuDepositoTrx"
        Me.mnuDepositoTrx.Size = New System.Drawing.Size(259, 30)
        Me.mnuDepositoTrx.Text = "&Deposito"
        '
        'mnuTBJ_Transaksi
        '
        Me.mnuTBJ_Transaksi.Image = CType(resources.GetObject("mnuTBJ_Transaksi.Image"), System.Drawing.Image)
        Me.mnuTBJ_Transaksi.Name = "mnuTBJ_Transaksi"
        Me.mnuTBJ_Transaksi.Size = New System.Drawing.Size(253, 30)
        Me.mnuTBJ_Transaksi.Text = "&Penarikan Deposito"
        '
        'mnuTBJ_Bunga
        '
        Me.mnuTBJ_Bunga.Image = CType(resources.GetObject("mnuTBJ_Bunga.Image"), System.Drawing.Image)
        Me.mnuTBJ_Bunga.Name = "mnuTBJ_Bunga"
        Me.mnuTBJ_Bunga.Size = New System.Drawing.Size(253, 30)
        Me.mnuTBJ_Bunga.Text = "&Bunga Deposito"
        '
        'mnuTBJ_Bunga_List
        '
        Me.mnuTBJ_Bunga_List.Image = CType(resources.GetObject("mnuTBJ_Bunga_List.Image"), System.Drawing.Image)
        Me.mnuTBJ_Bunga_List.Name = "mnuTBJ_Bunga_List"
        Me.mnuTBJ_Bunga_List.Size = New System.Drawing.Size(253, 30)
        Me.mnuTBJ_Bunga_List.Text = "&Daftar Bunga Deposito Otomatis"
        '
        'mnuTBJPerpanjang
        '
        Me.mnuTBJPerpanjang.Image = CType(resources.GetObject("mnuTBJPerpanjang.Image"), System.Drawing.Image)
        Me.mnuTBJPerpanjang.Name = "mnuTBJPerpanjang"
        Me.mnuTBJPerpanjang.Size = New System.Drawing.Size(253, 30)
        Me.mnuTBJPerpanjang.Text = "Perpanjangan"
        '
        'mnuTBJPerubahan
        '
        Me.mnuTBJPerubahan.Image = CType(resources.GetObject("mnuTBJPerubahan.Image"), System.Drawing.Image)
        Me.mnuTBJPerubahan.Name = "mnuTBJPerubahan"
        Me.mnuTBJPerubahan.Size = New System.Drawing.Size(253, 30)
        Me.mnuTBJPerubahan.Text = "Perubahan Bunga"
        '
        'BankSampahmnuTransaksi
        '
        Me.BankSampahmnuTransaksi.Image = CType(resources.GetObject("BankSampahmnuTransaksi.Image"), System.Drawing.Image)
        Me.BankSampahmnuTransaksi.Name = "BankSampahmnuTransaksi"
        Me.BankSampahmnuTransaksi.Size = New System.Drawing.Size(259, 30)
        Me.BankSampahmnuTransaksi.Text = "Bank Sampah"
        '
        'SMSBlastToolStripMenuItem
        '
        Me.SMSBlastToolStripMenuItem.Image = CType(resources.GetObject("SMSBlastToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SMSBlastToolStripMenuItem.Name = "SMSBlastToolStripMenuItem"
        Me.SMSBlastToolStripMenuItem.Size = New System.Drawing.Size(259, 30)
        Me.SMSBlastToolStripMenuItem.Text = "SMS Blast/Broadcast"
        '
        'DaftarInternetBankingToolStripMenuItem
        '
        Me.DaftarInternetBankingToolStripMenuItem.Image = CType(resources.GetObject("DaftarInternetBankingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaftarInternetBankingToolStripMenuItem.Name = "DaftarInternetBankingToolStripMenuItem"
        Me.DaftarInternetBankingToolStripMenuItem.Size = New System.Drawing.Size(259, 30)
        Me.DaftarInternetBankingToolStripMenuItem.Text = "Daftar Android/Telegram Banking"
        '
        'PPOBToolStripMenuItem
        '
        Me.PPOBToolStripMenuItem.Image = CType(resources.GetObject("PPOBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PPOBToolStripMenuItem.Name = "PPOBToolStripMenuItem"
        Me.PPOBToolStripMenuItem.Size = New System.Drawing.Size(259, 30)
        Me.PPOBToolStripMenuItem.Text = "PPOB"
        '
        'mnuAkuntansiTrx
        '
        Me.mnuAkuntansiTrx.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProsesJurnalHarianToolStripMenuItem, Me.mnuBKM, Me.mnuBKK, Me.mnuMUT, Me.mnuNonKas, Me.mnuAuto_Trx})
        Me.mnuAkuntansiTrx.Image = CType(resources.GetObject("mnuAkuntansiTrx.Image"), System.Drawing.Image)
        Me.mnuAkuntansiTrx.Name = "mnuAkuntansiTrx"
        Me.mnuAkuntansiTrx.Size = New System.Drawing.Size(146, 28)
        Me.mnuAkuntansiTrx.Text = "Transaksi &Akuntansi"
        '
        'ProsesJurnalHarianToolStripMenuItem
        '
        Me.ProsesJurnalHarianToolStripMenuItem.Image = CType(resources.GetObject("ProsesJurnalHarianToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProsesJurnalHarianToolStripMenuItem.Name = "ProsesJurnalHarianToolStripMenuItem"
        Me.ProsesJurnalHarianToolStripMenuItem.Size = New System.Drawing.Size(202, 30)
        Me.ProsesJurnalHarianToolStripMenuItem.Text = "Proses Jurnal Harian"
        '
        'mnuBKM
        '
        Me.mnuBKM.Image = CType(resources.GetObject("mnuBKM.Image"), System.Drawing.Image)
        Me.mnuBKM.Name = "mnuBKM"
        Me.mnuBKM.Size = New System.Drawing.Size(202, 30)
        Me.mnuBKM.Text = "Kas/Bank Masuk"
        Me.mnuBKM.ToolTipText = "Transaksi Penerimaan Kas/Bank" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diluar Transaksi Tabungan, Kredit, Deposito dan Simpanan Anggota"
        '
        'mnuBKK
        '
        Me.mnuBKK.Image = CType(resources.GetObject("mnuBKK.Image"), System.Drawing.Image)
        Me.mnuBKK.Name = "mnuBKK"
        Me.mnuBKK.Size = New System.Drawing.Size(202, 30)
        Me.mnuBKK.Text = "Kas/Bank Keluar"
        Me.mnuBKK.ToolTipText = "Transaksi Pengeluaran Kas/Bank " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diluar Transaksi Tabungan, Kredit, Deposito dan Simpanan Anggota"
        '
        'mnuMUT
        '
        Me.mnuMUT.Image = CType(resources.GetObject("mnuMUT.Image"), System.Drawing.Image)
        Me.mnuMUT.Name = "mnuMUT"
        Me.mnuMUT.Size = New System.Drawing.Size(202, 30)
        Me.mnuMUT.Text = "Mutasi Antar Kas/Bank"
        Me.mnuMUT.ToolTipText = "Pemindahan Dana Antara Kas ke Bank, Bank ke Bank, atau Bank ke Kas."
        '
        'mnuNonKas
        '
        Me.mnuNonKas.Image = CType(resources.GetObject("mnuNonKas.Image"), System.Drawing.Image)
        Me.mnuNonKas.Name = "mnuNonKas"
        Me.mnuNonKas.Size = New System.Drawing.Size(202, 30)
        Me.mnuNonKas.Text = "Jurnal Umum"
        Me.mnuNonKas.ToolTipText = "Transaksi Penjurnalan Diluar Transaksi Tabungan, Kredit, Deposito dan Simpanan Ang" & _
    "gota"
        '
        'mnuAuto_Trx
        '
        Me.mnuAuto_Trx.Image = CType(resources.GetObject("mnuAuto_Trx.Image"), System.Drawing.Image)
        Me.mnuAuto_Trx.Name = "mnuAuto_Trx"
        Me.mnuAuto_Trx.Size = New System.Drawing.Size(202, 30)
        Me.mnuAuto_Trx.Text = "List Transaksi Otomatis"
        Me.mnuAuto_Trx.ToolTipText = "List Transaksi Penjurnalan  yang dijurnal secara Otomatis."
        '
        'LaporanToolStripMenuItem
        '
        Me.LaporanToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPiutangLap, Me.mnuLKRK, Me.mnuTabunganLap, Me.mnuLTBB, Me.mnuDepositoLap, Me.BankSampahLaporanMnu, Me.NasabahUlangTahunToolStripMenuItem})
        Me.LaporanToolStripMenuItem.Image = CType(resources.GetObject("LaporanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LaporanToolStripMenuItem.Name = "LaporanToolStripMenuItem"
        Me.LaporanToolStripMenuItem.Size = New System.Drawing.Size(86, 28)
        Me.LaporanToolStripMenuItem.Text = "&Laporan"
        '
        'mnuPiutangLap
        '
        Me.mnuPiutangLap.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLPB_Nasabah, Me.DaftarNasabahPeriodicToolStripMenuItem, Me.DaftarNasabahPerWilayahToolStripMenuItem1, Me.mnuLPB_Nasabah_Jaminan, Me.mnuLPB_Realisasi, Me.mnuLPB_Nominatif, Me.mnuLPB_Angsuran, Me.mnuLPB_JT, Me.mnuLPB_Tunggakan, Me.TagihanDanPembayaranToolStripMenuItem, Me.SuratPeringatanToolStripMenuItem1, Me.KlasifikasiKreditToolStripMenuItem, Me.SektorKreditToolStripMenuItem1, Me.AlokasiKreditToolStripMenuItem1, Me.ToolStripMenuItem33, Me.KreditLunasToolStripMenuItem, Me.TabunganWajibKreditToolStripMenuItem})
        Me.mnuPiutangLap.Name = "mnuPiutangLap"
        Me.mnuPiutangLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuPiutangLap.Text = "Kredit"
        '
        'mnuLPB_Nasabah
        '
        Me.mnuLPB_Nasabah.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SortByNoRekeningToolStripMenuItem, Me.SortBySaldoToolStripMenuItem})
        Me.mnuLPB_Nasabah.Name = "mnuLPB_Nasabah"
        Me.mnuLPB_Nasabah.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_Nasabah.Text = "Daftar Nasabah"
        '
        'SortByNoRekeningToolStripMenuItem
        '
        Me.SortByNoRekeningToolStripMenuItem.Name = "SortByNoRekeningToolStripMenuItem"
        Me.SortByNoRekeningToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SortByNoRekeningToolStripMenuItem.Text = "Sort By No. Rekening"
        '
        'SortBySaldoToolStripMenuItem
        '
        Me.SortBySaldoToolStripMenuItem.Name = "SortBySaldoToolStripMenuItem"
        Me.SortBySaldoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SortBySaldoToolStripMenuItem.Text = "Sort By Saldo"
        '
        'DaftarNasabahPeriodicToolStripMenuItem
        '
        Me.DaftarNasabahPeriodicToolStripMenuItem.Name = "DaftarNasabahPeriodicToolStripMenuItem"
        Me.DaftarNasabahPeriodicToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.DaftarNasabahPeriodicToolStripMenuItem.Text = "Daftar Nasabah Periodic"
        '
        'DaftarNasabahPerWilayahToolStripMenuItem1
        '
        Me.DaftarNasabahPerWilayahToolStripMenuItem1.Name = "DaftarNasabahPerWilayahToolStripMenuItem1"
        Me.DaftarNasabahPerWilayahToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.DaftarNasabahPerWilayahToolStripMenuItem1.Text = "Daftar Nasabah Per Wilayah"
        '
        'mnuLPB_Nasabah_Jaminan
        '
        Me.mnuLPB_Nasabah_Jaminan.Name = "mnuLPB_Nasabah_Jaminan"
        Me.mnuLPB_Nasabah_Jaminan.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_Nasabah_Jaminan.Text = "Daftar Nasabah + Jaminan"
        '
        'mnuLPB_Realisasi
        '
        Me.mnuLPB_Realisasi.Name = "mnuLPB_Realisasi"
        Me.mnuLPB_Realisasi.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_Realisasi.Text = "Realisasi Kredit"
        '
        'mnuLPB_Nominatif
        '
        Me.mnuLPB_Nominatif.Name = "mnuLPB_Nominatif"
        Me.mnuLPB_Nominatif.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_Nominatif.Text = "Daftar Nominatif"
        '
        'mnuLPB_Angsuran
        '
        Me.mnuLPB_Angsuran.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SemuaNasabahToolStripMenuItem, Me.PerNasabahToolStripMenuItem, Me.PerUserToolStripMenuItem, Me.PerWilayahToolStripMenuItem, Me.RekapPerKolektorToolStripMenuItem, Me.DetailPerKolektorToolStripMenuItem})
        Me.mnuLPB_Angsuran.Name = "mnuLPB_Angsuran"
        Me.mnuLPB_Angsuran.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_Angsuran.Text = "Penerimaan Angsuran"
        '
        'SemuaNasabahToolStripMenuItem
        '
        Me.SemuaNasabahToolStripMenuItem.Name = "SemuaNasabahToolStripMenuItem"
        Me.SemuaNasabahToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SemuaNasabahToolStripMenuItem.Text = "Semua Nasabah"
        '
        'PerNasabahToolStripMenuItem
        '
        Me.PerNasabahToolStripMenuItem.Name = "PerNasabahToolStripMenuItem"
        Me.PerNasabahToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PerNasabahToolStripMenuItem.Text = "Per Nasabah"
        '
        'PerUserToolStripMenuItem
        '
        Me.PerUserToolStripMenuItem.Name = "PerUserToolStripMenuItem"
        Me.PerUserToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PerUserToolStripMenuItem.Text = "Per User"
        '
        'PerWilayahToolStripMenuItem
        '
        Me.PerWilayahToolStripMenuItem.Name = "PerWilayahToolStripMenuItem"
        Me.PerWilayahToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.PerWilayahToolStripMenuItem.Text = "Per Wilayah"
        '
        'RekapPerKolektorToolStripMenuItem
        '
        Me.RekapPerKolektorToolStripMenuItem.Name = "RekapPerKolektorToolStripMenuItem"
        Me.RekapPerKolektorToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.RekapPerKolektorToolStripMenuItem.Text = "Rekap Per Kolektor"
        '
        'DetailPerKolektorToolStripMenuItem
        '
        Me.DetailPerKolektorToolStripMenuItem.Name = "DetailPerKolektorToolStripMenuItem"
        Me.DetailPerKolektorToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.DetailPerKolektorToolStripMenuItem.Text = "Detail Per Kolektor"
        '
        'mnuLPB_JT
        '
        Me.mnuLPB_JT.Name = "mnuLPB_JT"
        Me.mnuLPB_JT.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_JT.Text = "Jatuh Tempo"
        '
        'mnuLPB_Tunggakan
        '
        Me.mnuLPB_Tunggakan.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupByKlasifikasiToolStripMenuItem, Me.GroupByWilayahToolStripMenuItem, Me.ToolStripMenuItem39, Me.mnuTunggakanByNoRek, Me.mnuTunggakanByLama, Me.mnuTunggakanByJumlah})
        Me.mnuLPB_Tunggakan.Name = "mnuLPB_Tunggakan"
        Me.mnuLPB_Tunggakan.Size = New System.Drawing.Size(220, 22)
        Me.mnuLPB_Tunggakan.Text = "Tunggakan/Tagihan"
        '
        'GroupByKlasifikasiToolStripMenuItem
        '
        Me.GroupByKlasifikasiToolStripMenuItem.Name = "GroupByKlasifikasiToolStripMenuItem"
        Me.GroupByKlasifikasiToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.GroupByKlasifikasiToolStripMenuItem.Text = "Group By Klasifikasi"
        '
        'GroupByWilayahToolStripMenuItem
        '
        Me.GroupByWilayahToolStripMenuItem.Name = "GroupByWilayahToolStripMenuItem"
        Me.GroupByWilayahToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.GroupByWilayahToolStripMenuItem.Text = "Group By Wilayah"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(214, 22)
        Me.ToolStripMenuItem39.Text = "Group By Kolektor"
        '
        'mnuTunggakanByNoRek
        '
        Me.mnuTunggakanByNoRek.Name = "mnuTunggakanByNoRek"
        Me.mnuTunggakanByNoRek.Size = New System.Drawing.Size(214, 22)
        Me.mnuTunggakanByNoRek.Text = "Sort By Nomor Rekening"
        '
        'mnuTunggakanByLama
        '
        Me.mnuTunggakanByLama.Name = "mnuTunggakanByLama"
        Me.mnuTunggakanByLama.Size = New System.Drawing.Size(214, 22)
        Me.mnuTunggakanByLama.Text = "Sort By Lama Tunggakan"
        '
        'mnuTunggakanByJumlah
        '
        Me.mnuTunggakanByJumlah.Name = "mnuTunggakanByJumlah"
        Me.mnuTunggakanByJumlah.Size = New System.Drawing.Size(214, 22)
        Me.mnuTunggakanByJumlah.Text = "Sort By Jumlah Tunggakan"
        '
        'TagihanDanPembayaranToolStripMenuItem
        '
        Me.TagihanDanPembayaranToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrystalReportToolStripMenuItem, Me.ExcelToolStripMenuItem})
        Me.TagihanDanPembayaranToolStripMenuItem.Name = "TagihanDanPembayaranToolStripMenuItem"
        Me.TagihanDanPembayaranToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.TagihanDanPembayaranToolStripMenuItem.Text = "Tagihan dan Pembayaran"
        '
        'CrystalReportToolStripMenuItem
        '
        Me.CrystalReportToolStripMenuItem.Name = "CrystalReportToolStripMenuItem"
        Me.CrystalReportToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CrystalReportToolStripMenuItem.Text = "Crystal Report"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ExcelToolStripMenuItem.Text = "Excel"
        '
        'SuratPeringatanToolStripMenuItem1
        '
        Me.SuratPeringatanToolStripMenuItem1.Name = "SuratPeringatanToolStripMenuItem1"
        Me.SuratPeringatanToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.SuratPeringatanToolStripMenuItem1.Text = "Surat Peringatan"
        '
        'KlasifikasiKreditToolStripMenuItem
        '
        Me.KlasifikasiKreditToolStripMenuItem.Name = "KlasifikasiKreditToolStripMenuItem"
        Me.KlasifikasiKreditToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.KlasifikasiKreditToolStripMenuItem.Text = "Klasifikasi Kredit"
        '
        'SektorKreditToolStripMenuItem1
        '
        Me.SektorKreditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RekapToolStripMenuItem1, Me.DetailToolStripMenuItem1})
        Me.SektorKreditToolStripMenuItem1.Name = "SektorKreditToolStripMenuItem1"
        Me.SektorKreditToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.SektorKreditToolStripMenuItem1.Text = "Sektor Kredit"
        '
        'RekapToolStripMenuItem1
        '
        Me.RekapToolStripMenuItem1.Name = "RekapToolStripMenuItem1"
        Me.RekapToolStripMenuItem1.Size = New System.Drawing.Size(106, 22)
        Me.RekapToolStripMenuItem1.Text = "Rekap"
        '
        'DetailToolStripMenuItem1
        '
        Me.DetailToolStripMenuItem1.Name = "DetailToolStripMenuItem1"
        Me.DetailToolStripMenuItem1.Size = New System.Drawing.Size(106, 22)
        Me.DetailToolStripMenuItem1.Text = "Detail"
        '
        'AlokasiKreditToolStripMenuItem1
        '
        Me.AlokasiKreditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RekapToolStripMenuItem2, Me.DetailToolStripMenuItem2})
        Me.AlokasiKreditToolStripMenuItem1.Name = "AlokasiKreditToolStripMenuItem1"
        Me.AlokasiKreditToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.AlokasiKreditToolStripMenuItem1.Text = "Alokasi Kredit"
        '
        'RekapToolStripMenuItem2
        '
        Me.RekapToolStripMenuItem2.Name = "RekapToolStripMenuItem2"
        Me.RekapToolStripMenuItem2.Size = New System.Drawing.Size(106, 22)
        Me.RekapToolStripMenuItem2.Text = "Rekap"
        '
        'DetailToolStripMenuItem2
        '
        Me.DetailToolStripMenuItem2.Name = "DetailToolStripMenuItem2"
        Me.DetailToolStripMenuItem2.Size = New System.Drawing.Size(106, 22)
        Me.DetailToolStripMenuItem2.Text = "Detail"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem34, Me.ToolStripMenuItem35})
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem33.Text = "Kelompok Kredit"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripMenuItem34.Text = "Rekap"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripMenuItem35.Text = "Detail"
        '
        'KreditLunasToolStripMenuItem
        '
        Me.KreditLunasToolStripMenuItem.Name = "KreditLunasToolStripMenuItem"
        Me.KreditLunasToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.KreditLunasToolStripMenuItem.Text = "Kredit Lunas"
        '
        'TabunganWajibKreditToolStripMenuItem
        '
        Me.TabunganWajibKreditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarSaldoToolStripMenuItem, Me.PenarikanTabunganWajibToolStripMenuItem})
        Me.TabunganWajibKreditToolStripMenuItem.Name = "TabunganWajibKreditToolStripMenuItem"
        Me.TabunganWajibKreditToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.TabunganWajibKreditToolStripMenuItem.Text = "Tabungan Wajib Kredit"
        '
        'DaftarSaldoToolStripMenuItem
        '
        Me.DaftarSaldoToolStripMenuItem.Name = "DaftarSaldoToolStripMenuItem"
        Me.DaftarSaldoToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.DaftarSaldoToolStripMenuItem.Text = "Daftar Saldo"
        '
        'PenarikanTabunganWajibToolStripMenuItem
        '
        Me.PenarikanTabunganWajibToolStripMenuItem.Name = "PenarikanTabunganWajibToolStripMenuItem"
        Me.PenarikanTabunganWajibToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.PenarikanTabunganWajibToolStripMenuItem.Text = "Penarikan Tabungan Wajib"
        '
        'mnuLKRK
        '
        Me.mnuLKRK.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CetakRekeningKoranToolStripMenuItem, Me.ToolStripMenuItem36, Me.ToolStripMenuItem23, Me.ToolStripMenuItem1, Me.ToolStripMenuItem25, Me.ToolStripMenuItem30, Me.NasabahJatuhTempoToolStripMenuItem, Me.NasabahOverLimitToolStripMenuItem})
        Me.mnuLKRK.Name = "mnuLKRK"
        Me.mnuLKRK.Size = New System.Drawing.Size(189, 22)
        Me.mnuLKRK.Text = "Rekening Koran"
        '
        'CetakRekeningKoranToolStripMenuItem
        '
        Me.CetakRekeningKoranToolStripMenuItem.Name = "CetakRekeningKoranToolStripMenuItem"
        Me.CetakRekeningKoranToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.CetakRekeningKoranToolStripMenuItem.Text = "Cetak Rekening Koran"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(350, 22)
        Me.ToolStripMenuItem36.Text = "Daftar Nasabah Per Wilayah"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(350, 22)
        Me.ToolStripMenuItem23.Text = "Daftar Nasabah"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(350, 22)
        Me.ToolStripMenuItem1.Text = "Daftar Nasabah Periodic"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem26, Me.ToolStripMenuItem27, Me.ToolStripMenuItem29, Me.ToolStripMenuItem32})
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(350, 22)
        Me.ToolStripMenuItem25.Text = "Transaksi"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem26.Text = "Semua Nasabah"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem27.Text = "Per Nasabah"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem29.Text = "Per User"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem32.Text = "Per Wilayah"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(350, 22)
        Me.ToolStripMenuItem30.Text = "Pendapatan/Beban Bunga,Administrasi,DLL Bulanan"
        '
        'NasabahJatuhTempoToolStripMenuItem
        '
        Me.NasabahJatuhTempoToolStripMenuItem.Name = "NasabahJatuhTempoToolStripMenuItem"
        Me.NasabahJatuhTempoToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.NasabahJatuhTempoToolStripMenuItem.Text = "Nasabah Jatuh Tempo Bulan Ini"
        '
        'NasabahOverLimitToolStripMenuItem
        '
        Me.NasabahOverLimitToolStripMenuItem.Name = "NasabahOverLimitToolStripMenuItem"
        Me.NasabahOverLimitToolStripMenuItem.Size = New System.Drawing.Size(350, 22)
        Me.NasabahOverLimitToolStripMenuItem.Text = "Nasabah Over Limit"
        '
        'mnuTabunganLap
        '
        Me.mnuTabunganLap.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLTBS_Nasabah, Me.ToolStripMenuItem22, Me.DaftarNasabahPerWilayahToolStripMenuItem, Me.mnuLTBS_NasabahKolektor, Me.mnuLTBS_Transaksi, Me.mnuLTBS_Bunga, Me.PenutupanTabunganToolStripMenuItem, Me.TabunganBaruToolStripMenuItem})
        Me.mnuTabunganLap.Name = "mnuTabunganLap"
        Me.mnuTabunganLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuTabunganLap.Text = "Tabungan"
        '
        'mnuLTBS_Nasabah
        '
        Me.mnuLTBS_Nasabah.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SortByNoRekeningToolStripMenuItem1, Me.SortBySaldoToolStripMenuItem1})
        Me.mnuLTBS_Nasabah.Name = "mnuLTBS_Nasabah"
        Me.mnuLTBS_Nasabah.Size = New System.Drawing.Size(222, 22)
        Me.mnuLTBS_Nasabah.Text = "Daftar Nasabah"
        '
        'SortByNoRekeningToolStripMenuItem1
        '
        Me.SortByNoRekeningToolStripMenuItem1.Name = "SortByNoRekeningToolStripMenuItem1"
        Me.SortByNoRekeningToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.SortByNoRekeningToolStripMenuItem1.Text = "Sort By No. Rekening"
        '
        'SortBySaldoToolStripMenuItem1
        '
        Me.SortBySaldoToolStripMenuItem1.Name = "SortBySaldoToolStripMenuItem1"
        Me.SortBySaldoToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.SortBySaldoToolStripMenuItem1.Text = "Sort by Saldo"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem22.Text = "Daftar Nasabah Periodic"
        '
        'DaftarNasabahPerWilayahToolStripMenuItem
        '
        Me.DaftarNasabahPerWilayahToolStripMenuItem.Name = "DaftarNasabahPerWilayahToolStripMenuItem"
        Me.DaftarNasabahPerWilayahToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DaftarNasabahPerWilayahToolStripMenuItem.Text = "Daftar Nasabah Per Wilayah"
        '
        'mnuLTBS_NasabahKolektor
        '
        Me.mnuLTBS_NasabahKolektor.Name = "mnuLTBS_NasabahKolektor"
        Me.mnuLTBS_NasabahKolektor.Size = New System.Drawing.Size(222, 22)
        Me.mnuLTBS_NasabahKolektor.Text = "Daftar Nasabah Per Kolektor"
        '
        'mnuLTBS_Transaksi
        '
        Me.mnuLTBS_Transaksi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SemuaNasabahToolStripMenuItem1, Me.PerNasabahToolStripMenuItem1, Me.PerKolektorToolStripMenuItem, Me.PerUserToolStripMenuItem1, Me.PerWilayahToolStripMenuItem1, Me.KolektifPerKolektorToolStripMenuItem, Me.RekapTransaksiKolektifToolStripMenuItem})
        Me.mnuLTBS_Transaksi.Name = "mnuLTBS_Transaksi"
        Me.mnuLTBS_Transaksi.Size = New System.Drawing.Size(222, 22)
        Me.mnuLTBS_Transaksi.Text = "Transaksi Tabungan"
        '
        'SemuaNasabahToolStripMenuItem1
        '
        Me.SemuaNasabahToolStripMenuItem1.Name = "SemuaNasabahToolStripMenuItem1"
        Me.SemuaNasabahToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.SemuaNasabahToolStripMenuItem1.Text = "Semua Nasabah"
        '
        'PerNasabahToolStripMenuItem1
        '
        Me.PerNasabahToolStripMenuItem1.Name = "PerNasabahToolStripMenuItem1"
        Me.PerNasabahToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.PerNasabahToolStripMenuItem1.Text = "Per Nasabah"
        '
        'PerKolektorToolStripMenuItem
        '
        Me.PerKolektorToolStripMenuItem.Name = "PerKolektorToolStripMenuItem"
        Me.PerKolektorToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.PerKolektorToolStripMenuItem.Text = "Per Kolektor"
        '
        'PerUserToolStripMenuItem1
        '
        Me.PerUserToolStripMenuItem1.Name = "PerUserToolStripMenuItem1"
        Me.PerUserToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.PerUserToolStripMenuItem1.Text = "Per User"
        '
        'PerWilayahToolStripMenuItem1
        '
        Me.PerWilayahToolStripMenuItem1.Name = "PerWilayahToolStripMenuItem1"
        Me.PerWilayahToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.PerWilayahToolStripMenuItem1.Text = "Per Wilayah"
        '
        'KolektifPerKolektorToolStripMenuItem
        '
        Me.KolektifPerKolektorToolStripMenuItem.Name = "KolektifPerKolektorToolStripMenuItem"
        Me.KolektifPerKolektorToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.KolektifPerKolektorToolStripMenuItem.Text = "Kolektif Per Kolektor"
        '
        'RekapTransaksiKolektifToolStripMenuItem
        '
        Me.RekapTransaksiKolektifToolStripMenuItem.Name = "RekapTransaksiKolektifToolStripMenuItem"
        Me.RekapTransaksiKolektifToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.RekapTransaksiKolektifToolStripMenuItem.Text = "Rekap Transaksi Kolektif"
        '
        'mnuLTBS_Bunga
        '
        Me.mnuLTBS_Bunga.Name = "mnuLTBS_Bunga"
        Me.mnuLTBS_Bunga.Size = New System.Drawing.Size(222, 22)
        Me.mnuLTBS_Bunga.Text = "Beban Bunga Bulanan"
        '
        'PenutupanTabunganToolStripMenuItem
        '
        Me.PenutupanTabunganToolStripMenuItem.Name = "PenutupanTabunganToolStripMenuItem"
        Me.PenutupanTabunganToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.PenutupanTabunganToolStripMenuItem.Text = "Penutupan Tabungan"
        '
        'TabunganBaruToolStripMenuItem
        '
        Me.TabunganBaruToolStripMenuItem.Name = "TabunganBaruToolStripMenuItem"
        Me.TabunganBaruToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.TabunganBaruToolStripMenuItem.Text = "Tabungan Baru"
        '
        'mnuLTBB
        '
        Me.mnuLTBB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem24, Me.ToolStripMenuItem37, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem21, Me.NasabahJatuhTempoToolStripMenuItem1})
        Me.mnuLTBB.Name = "mnuLTBB"
        Me.mnuLTBB.Size = New System.Drawing.Size(189, 22)
        Me.mnuLTBB.Text = "Tabungan Berjangka"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem2.Text = "Daftar Nasabah"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem24.Text = "Daftar Nasabah Periodic"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem37.Text = "Daftar Nasabah Per Wilayah"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem15.Text = "Daftar Nasabah Per Kolektor"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.PerWilayahToolStripMenuItem2})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem16.Text = "Transaksi Tabungan Berjangka"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem17.Text = "Semua Nasabah"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem18.Text = "Per Nasabah"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem19.Text = "Per Kolektor"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem20.Text = "Per User"
        '
        'PerWilayahToolStripMenuItem2
        '
        Me.PerWilayahToolStripMenuItem2.Name = "PerWilayahToolStripMenuItem2"
        Me.PerWilayahToolStripMenuItem2.Size = New System.Drawing.Size(159, 22)
        Me.PerWilayahToolStripMenuItem2.Text = "Per Wilayah"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(239, 22)
        Me.ToolStripMenuItem21.Text = "Beban Bunga Bulanan"
        '
        'NasabahJatuhTempoToolStripMenuItem1
        '
        Me.NasabahJatuhTempoToolStripMenuItem1.Name = "NasabahJatuhTempoToolStripMenuItem1"
        Me.NasabahJatuhTempoToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.NasabahJatuhTempoToolStripMenuItem1.Text = "Nasabah Jatuh Tempo Bulan Ini"
        '
        'mnuDepositoLap
        '
        Me.mnuDepositoLap.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem38, Me.ToolStripMenuItem28, Me.mnuLTBJ_Nasabah, Me.mnuLTBJ_Bunga, Me.mnuLTBJ_JT, Me.PenerimaanDepositoToolStripMenuItem, Me.PenarikanDepositoToolStripMenuItem})
        Me.mnuDepositoLap.Name = "mnuDepositoLap"
        Me.mnuDepositoLap.Size = New System.Drawing.Size(189, 22)
        Me.mnuDepositoLap.Text = "Deposito"
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem38.Text = "Daftar Nasabah"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem28.Text = "Daftar Nasabah Periodic"
        '
        'mnuLTBJ_Nasabah
        '
        Me.mnuLTBJ_Nasabah.Name = "mnuLTBJ_Nasabah"
        Me.mnuLTBJ_Nasabah.Size = New System.Drawing.Size(220, 22)
        Me.mnuLTBJ_Nasabah.Text = "Daftar Nasabah Per Wilayah"
        '
        'mnuLTBJ_Bunga
        '
        Me.mnuLTBJ_Bunga.Name = "mnuLTBJ_Bunga"
        Me.mnuLTBJ_Bunga.Size = New System.Drawing.Size(220, 22)
        Me.mnuLTBJ_Bunga.Text = "Beban Bunga"
        '
        'mnuLTBJ_JT
        '
        Me.mnuLTBJ_JT.Name = "mnuLTBJ_JT"
        Me.mnuLTBJ_JT.Size = New System.Drawing.Size(220, 22)
        Me.mnuLTBJ_JT.Text = "Jatuh Tempo"
        '
        'PenerimaanDepositoToolStripMenuItem
        '
        Me.PenerimaanDepositoToolStripMenuItem.Name = "PenerimaanDepositoToolStripMenuItem"
        Me.PenerimaanDepositoToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.PenerimaanDepositoToolStripMenuItem.Text = "Penerimaan Deposito"
        '
        'PenarikanDepositoToolStripMenuItem
        '
        Me.PenarikanDepositoToolStripMenuItem.Name = "PenarikanDepositoToolStripMenuItem"
        Me.PenarikanDepositoToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.PenarikanDepositoToolStripMenuItem.Text = "Penarikan Deposito"
        '
        'BankSampahLaporanMnu
        '
        Me.BankSampahLaporanMnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarNasabahToolStripMenuItem, Me.TransaksiToolStripMenuItem1, Me.TransaksiPerNasabahToolStripMenuItem})
        Me.BankSampahLaporanMnu.Name = "BankSampahLaporanMnu"
        Me.BankSampahLaporanMnu.Size = New System.Drawing.Size(189, 22)
        Me.BankSampahLaporanMnu.Text = "Bank Sampah"
        '
        'DaftarNasabahToolStripMenuItem
        '
        Me.DaftarNasabahToolStripMenuItem.Name = "DaftarNasabahToolStripMenuItem"
        Me.DaftarNasabahToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DaftarNasabahToolStripMenuItem.Text = "Daftar Nasabah"
        '
        'TransaksiToolStripMenuItem1
        '
        Me.TransaksiToolStripMenuItem1.Name = "TransaksiToolStripMenuItem1"
        Me.TransaksiToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.TransaksiToolStripMenuItem1.Text = "Transaksi"
        '
        'TransaksiPerNasabahToolStripMenuItem
        '
        Me.TransaksiPerNasabahToolStripMenuItem.Name = "TransaksiPerNasabahToolStripMenuItem"
        Me.TransaksiPerNasabahToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TransaksiPerNasabahToolStripMenuItem.Text = "Transaksi Per Nasabah"
        '
        'NasabahUlangTahunToolStripMenuItem
        '
        Me.NasabahUlangTahunToolStripMenuItem.Name = "NasabahUlangTahunToolStripMenuItem"
        Me.NasabahUlangTahunToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NasabahUlangTahunToolStripMenuItem.Text = "Nasabah Ulang Tahun"
        '
        'mnuAkuntansiLap
        '
        Me.mnuAkuntansiLap.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLAJUM, Me.mnuLABB, Me.mnuLAKeuangan, Me.mnuSetupSandi})
        Me.mnuAkuntansiLap.Image = CType(resources.GetObject("mnuAkuntansiLap.Image"), System.Drawing.Image)
        Me.mnuAkuntansiLap.Name = "mnuAkuntansiLap"
        Me.mnuAkuntansiLap.Size = New System.Drawing.Size(142, 28)
        Me.mnuAkuntansiLap.Text = "Laporan Akuntans&i"
        '
        'mnuLAJUM
        '
        Me.mnuLAJUM.Image = CType(resources.GetObject("mnuLAJUM.Image"), System.Drawing.Image)
        Me.mnuLAJUM.Name = "mnuLAJUM"
        Me.mnuLAJUM.Size = New System.Drawing.Size(222, 30)
        Me.mnuLAJUM.Text = "Jurnal Umum"
        '
        'mnuLABB
        '
        Me.mnuLABB.Image = CType(resources.GetObject("mnuLABB.Image"), System.Drawing.Image)
        Me.mnuLABB.Name = "mnuLABB"
        Me.mnuLABB.Size = New System.Drawing.Size(222, 30)
        Me.mnuLABB.Text = "Buku Besar"
        '
        'mnuLAKeuangan
        '
        Me.mnuLAKeuangan.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResmiDinasToolStripMenuItem, Me.InternalToolStripMenuItem, Me.ProsesLaporanKomparatifToolStripMenuItem})
        Me.mnuLAKeuangan.Image = CType(resources.GetObject("mnuLAKeuangan.Image"), System.Drawing.Image)
        Me.mnuLAKeuangan.Name = "mnuLAKeuangan"
        Me.mnuLAKeuangan.Size = New System.Drawing.Size(222, 30)
        Me.mnuLAKeuangan.Text = "Laporan Keuangan"
        Me.mnuLAKeuangan.ToolTipText = "Menampilkan Laporan Keuangan (Neraca, Neraca Saldo, Rugi Laba)"
        '
        'ResmiDinasToolStripMenuItem
        '
        Me.ResmiDinasToolStripMenuItem.Name = "ResmiDinasToolStripMenuItem"
        Me.ResmiDinasToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ResmiDinasToolStripMenuItem.Text = "Resmi/Dinas"
        '
        'InternalToolStripMenuItem
        '
        Me.InternalToolStripMenuItem.Name = "InternalToolStripMenuItem"
        Me.InternalToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.InternalToolStripMenuItem.Text = "Internal"
        '
        'ProsesLaporanKomparatifToolStripMenuItem
        '
        Me.ProsesLaporanKomparatifToolStripMenuItem.Name = "ProsesLaporanKomparatifToolStripMenuItem"
        Me.ProsesLaporanKomparatifToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ProsesLaporanKomparatifToolStripMenuItem.Text = "Proses Laporan Komparatif"
        '
        'mnuSetupSandi
        '
        Me.mnuSetupSandi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetupSandiNeraca, Me.mnuSetupSandiRL})
        Me.mnuSetupSandi.Image = CType(resources.GetObject("mnuSetupSandi.Image"), System.Drawing.Image)
        Me.mnuSetupSandi.Name = "mnuSetupSandi"
        Me.mnuSetupSandi.Size = New System.Drawing.Size(222, 30)
        Me.mnuSetupSandi.Text = "Setup Sandi Laporan Dinas"
        '
        'mnuSetupSandiNeraca
        '
        Me.mnuSetupSandiNeraca.Name = "mnuSetupSandiNeraca"
        Me.mnuSetupSandiNeraca.Size = New System.Drawing.Size(158, 22)
        Me.mnuSetupSandiNeraca.Text = "Sandi Neraca"
        '
        'mnuSetupSandiRL
        '
        Me.mnuSetupSandiRL.Name = "mnuSetupSandiRL"
        Me.mnuSetupSandiRL.Size = New System.Drawing.Size(158, 22)
        Me.mnuSetupSandiRL.Text = "Sandi Rugi Laba"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarAktivaTetapToolStripMenuItem, Me.mnuPencarian, Me.mnuAccountList, Me.mnuSaldoAwal, Me.mnuAutoJurnal, Me.mnuTutupBuku, Me.mnuBatalTutupBuku, Me.ToolStripSeparator17, Me.mnuCrossCek, Me.mnuSetupLK, Me.mnuSetupKlasifikasi, Me.mnuSetting, Me.mnuServerSetting, Me.mnuMaintenance, Me.ToolStripSeparator16, Me.AktivasiToolStripMenuItem, Me.CheckUpdateToolStripMenuItem, Me.InstallTelegramBOTToolStripMenuItem, Me.LogAktifitasMenuItem})
        Me.mnuTools.Image = CType(resources.GetObject("mnuTools.Image"), System.Drawing.Image)
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(70, 28)
        Me.mnuTools.Text = "Tools"
        '
        'DaftarAktivaTetapToolStripMenuItem
        '
        Me.DaftarAktivaTetapToolStripMenuItem.Image = CType(resources.GetObject("DaftarAktivaTetapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DaftarAktivaTetapToolStripMenuItem.Name = "DaftarAktivaTetapToolStripMenuItem"
        Me.DaftarAktivaTetapToolStripMenuItem.Size = New System.Drawing.Size(230, 30)
        Me.DaftarAktivaTetapToolStripMenuItem.Text = "Aktiva Tetap"
        '
        'mnuPencarian
        '
        Me.mnuPencarian.Image = CType(resources.GetObject("mnuPencarian.Image"), System.Drawing.Image)
        Me.mnuPencarian.Name = "mnuPencarian"
        Me.mnuPencarian.Size = New System.Drawing.Size(230, 30)
        Me.mnuPencarian.Text = "Pencarian Transaksi"
        Me.mnuPencarian.ToolTipText = "Untuk melacak transaksi-transaksi"
        '
        'mnuAccountList
        '
        Me.mnuAccountList.Image = CType(resources.GetObject("mnuAccountList.Image"), System.Drawing.Image)
        Me.mnuAccountList.Name = "mnuAccountList"
        Me.mnuAccountList.Size = New System.Drawing.Size(230, 30)
        Me.mnuAccountList.Text = "Setup Account List"
        Me.mnuAccountList.ToolTipText = "Pengaturan Daftar Akun"
        '
        'mnuSaldoAwal
        '
        Me.mnuSaldoAwal.Image = CType(resources.GetObject("mnuSaldoAwal.Image"), System.Drawing.Image)
        Me.mnuSaldoAwal.Name = "mnuSaldoAwal"
        Me.mnuSaldoAwal.Size = New System.Drawing.Size(230, 30)
        Me.mnuSaldoAwal.Text = "Setup Saldo Awal"
        Me.mnuSaldoAwal.ToolTipText = "Untuk menyeimbangkan salso awal dari Daftar Akun"
        '
        'mnuAutoJurnal
        '
        Me.mnuAutoJurnal.Image = CType(resources.GetObject("mnuAutoJurnal.Image"), System.Drawing.Image)
        Me.mnuAutoJurnal.Name = "mnuAutoJurnal"
        Me.mnuAutoJurnal.Size = New System.Drawing.Size(230, 30)
        Me.mnuAutoJurnal.Text = "Setup Penjurnalan Otomatis"
        Me.mnuAutoJurnal.ToolTipText = "Pengaturan akun-akun yang terhubung dan dujurnal secara otomatis."
        '
        'mnuTutupBuku
        '
        Me.mnuTutupBuku.Image = CType(resources.GetObject("mnuTutupBuku.Image"), System.Drawing.Image)
        Me.mnuTutupBuku.Name = "mnuTutupBuku"
        Me.mnuTutupBuku.Size = New System.Drawing.Size(230, 30)
        Me.mnuTutupBuku.Text = "Tutup Buku"
        Me.mnuTutupBuku.ToolTipText = "Penutupan transaksi"
        '
        'mnuBatalTutupBuku
        '
        Me.mnuBatalTutupBuku.Image = CType(resources.GetObject("mnuBatalTutupBuku.Image"), System.Drawing.Image)
        Me.mnuBatalTutupBuku.Name = "mnuBatalTutupBuku"
        Me.mnuBatalTutupBuku.Size = New System.Drawing.Size(230, 30)
        Me.mnuBatalTutupBuku.Text = "Batal Tutup Buku"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(227, 6)
        '
        'mnuCrossCek
        '
        Me.mnuCrossCek.Image = CType(resources.GetObject("mnuCrossCek.Image"), System.Drawing.Image)
        Me.mnuCrossCek.Name = "mnuCrossCek"
        Me.mnuCrossCek.Size = New System.Drawing.Size(230, 30)
        Me.mnuCrossCek.Text = "Cross Check Transaksi"
        '
        'mnuSetupLK
        '
        Me.mnuSetupLK.Image = CType(resources.GetObject("mnuSetupLK.Image"), System.Drawing.Image)
        Me.mnuSetupLK.Name = "mnuSetupLK"
        Me.mnuSetupLK.Size = New System.Drawing.Size(230, 30)
        Me.mnuSetupLK.Text = "Setup Laporan Kegiatan"
        '
        'mnuSetupKlasifikasi
        '
        Me.mnuSetupKlasifikasi.Image = CType(resources.GetObject("mnuSetupKlasifikasi.Image"), System.Drawing.Image)
        Me.mnuSetupKlasifikasi.Name = "mnuSetupKlasifikasi"
        Me.mnuSetupKlasifikasi.Size = New System.Drawing.Size(230, 30)
        Me.mnuSetupKlasifikasi.Text = "Setup Klasifikasi Kredit"
        '
        'mnuSetting
        '
        Me.mnuSetting.Image = CType(resources.GetObject("mnuSetting.Image"), System.Drawing.Image)
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Size = New System.Drawing.Size(230, 30)
        Me.mnuSetting.Text = "Settings"
        Me.mnuSetting.ToolTipText = "Pengaturan Program"
        '
        'mnuServerSetting
        '
        Me.mnuServerSetting.Image = CType(resources.GetObject("mnuServerSetting.Image"), System.Drawing.Image)
        Me.mnuServerSetting.Name = "mnuServerSetting"
        Me.mnuServerSetting.Size = New System.Drawing.Size(230, 30)
        Me.mnuServerSetting.Text = "Server Settings"
        '
        'mnuMaintenance
        '
        Me.mnuMaintenance.Image = CType(resources.GetObject("mnuMaintenance.Image"), System.Drawing.Image)
        Me.mnuMaintenance.Name = "mnuMaintenance"
        Me.mnuMaintenance.Size = New System.Drawing.Size(230, 30)
        Me.mnuMaintenance.Text = "Database Maintenance"
        Me.mnuMaintenance.ToolTipText = "Perawatan Database Program"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(227, 6)
        '
        'AktivasiToolStripMenuItem
        '
        Me.AktivasiToolStripMenuItem.Image = CType(resources.GetObject("AktivasiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktivasiToolStripMenuItem.Name = "AktivasiToolStripMenuItem"
        Me.AktivasiToolStripMenuItem.Size = New System.Drawing.Size(230, 30)
        Me.AktivasiToolStripMenuItem.Text = "Aktivasi"
        Me.AktivasiToolStripMenuItem.ToolTipText = "Aktivasi Program"
        '
        'CheckUpdateToolStripMenuItem
        '
        Me.CheckUpdateToolStripMenuItem.Image = CType(resources.GetObject("CheckUpdateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckUpdateToolStripMenuItem.Name = "CheckUpdateToolStripMenuItem"
        Me.CheckUpdateToolStripMenuItem.Size = New System.Drawing.Size(230, 30)
        Me.CheckUpdateToolStripMenuItem.Text = "Check Update"
        '
        'InstallTelegramBOTToolStripMenuItem
        '
        Me.InstallTelegramBOTToolStripMenuItem.Image = CType(resources.GetObject("InstallTelegramBOTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InstallTelegramBOTToolStripMenuItem.Name = "InstallTelegramBOTToolStripMenuItem"
        Me.InstallTelegramBOTToolStripMenuItem.Size = New System.Drawing.Size(230, 30)
        Me.InstallTelegramBOTToolStripMenuItem.Text = "Install Telegram BOT"
        '
        'BantuanToolStripMenuItem
        '
        Me.BantuanToolStripMenuItem.Image = CType(resources.GetObject("BantuanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BantuanToolStripMenuItem.Name = "BantuanToolStripMenuItem"
        Me.BantuanToolStripMenuItem.Size = New System.Drawing.Size(87, 28)
        Me.BantuanToolStripMenuItem.Text = "Bantuan"
        '
        'OSKToolStripMenuItem
        '
        Me.OSKToolStripMenuItem.Image = CType(resources.GetObject("OSKToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OSKToolStripMenuItem.Name = "OSKToolStripMenuItem"
        Me.OSKToolStripMenuItem.Size = New System.Drawing.Size(65, 28)
        Me.OSKToolStripMenuItem.Text = "OSK"
        '
        'btnLogout
        '
        Me.btnLogout.Image = CType(resources.GetObject("btnLogout.Image"), System.Drawing.Image)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(86, 28)
        Me.btnLogout.Text = "Log Out"
        '
        'btnSwitch
        '
        Me.btnSwitch.Image = CType(resources.GetObject("btnSwitch.Image"), System.Drawing.Image)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.Size = New System.Drawing.Size(112, 28)
        Me.btnSwitch.Text = "Switch Mode"
        Me.btnSwitch.Visible = False
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Image = CType(resources.GetObject("ToolStripMenuItem31.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(124, 28)
        Me.ToolStripMenuItem31.Text = "Ubah Password"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(62, 28)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel11, Me.lblVersion, Me.ToolStripStatusLabel12, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.FooterUserID, Me.ToolStripStatusLabel5, Me.FooterUserName, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel9, Me.lblServerTime, Me.btnRefresh, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel10, Me.footerTime, Me.FooterDate, Me.ToolStripStatusLabel7, Me.FooterLT, Me.FooterLicence, Me.ToolStripStatusLabel8, Me.footerWeb, Me.ToolStripStatusLabel1, Me.FooterCopyRight})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 719)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1273, 22)
        Me.StatusStrip.TabIndex = 12
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel11
        '
        Me.ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        Me.ToolStripStatusLabel11.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel11.Text = "Ver :"
        '
        'lblVersion
        '
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(45, 17)
        Me.lblVersion.Text = "Version"
        '
        'ToolStripStatusLabel12
        '
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel12.Text = "|"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel2.Text = "User :"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'FooterUserID
        '
        Me.FooterUserID.Name = "FooterUserID"
        Me.FooterUserID.Size = New System.Drawing.Size(41, 17)
        Me.FooterUserID.Text = "UserID"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel5.Text = ":"
        '
        'FooterUserName
        '
        Me.FooterUserName.Name = "FooterUserName"
        Me.FooterUserName.Size = New System.Drawing.Size(60, 17)
        Me.FooterUserName.Text = "Username"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(82, 17)
        Me.ToolStripStatusLabel9.Text = "SERVER DATE :"
        '
        'lblServerTime
        '
        Me.lblServerTime.Name = "lblServerTime"
        Me.lblServerTime.Size = New System.Drawing.Size(65, 17)
        Me.lblServerTime.Text = "ServerTime"
        '
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(32, 20)
        Me.btnRefresh.Text = "Refresh"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        Me.ToolStripStatusLabel6.Visible = False
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(85, 17)
        Me.ToolStripStatusLabel10.Text = "SYSTEM DATE :"
        '
        'footerTime
        '
        Me.footerTime.Name = "footerTime"
        Me.footerTime.Size = New System.Drawing.Size(33, 17)
        Me.footerTime.Text = "Time"
        '
        'FooterDate
        '
        Me.FooterDate.Name = "FooterDate"
        Me.FooterDate.Size = New System.Drawing.Size(31, 17)
        Me.FooterDate.Text = "Date"
        Me.FooterDate.Visible = False
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel7.Text = "|"
        '
        'FooterLT
        '
        Me.FooterLT.Name = "FooterLT"
        Me.FooterLT.Size = New System.Drawing.Size(75, 17)
        Me.FooterLT.Text = "Licenced To :"
        '
        'FooterLicence
        '
        Me.FooterLicence.Name = "FooterLicence"
        Me.FooterLicence.Size = New System.Drawing.Size(39, 17)
        Me.FooterLicence.Text = "Dalsatro"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'footerWeb
        '
        Me.footerWeb.IsLink = True
        Me.footerWeb.Name = "footerWeb"
        Me.footerWeb.Size = New System.Drawing.Size(31, 17)
        Me.footerWeb.Text = "Web"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'FooterCopyRight
        '
        Me.FooterCopyRight.Name = "FooterCopyRight"
        Me.FooterCopyRight.Size = New System.Drawing.Size(60, 17)
        Me.FooterCopyRight.Text = "Contoh Karya"
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'Timer_Foot
        '
        Me.Timer_Foot.Enabled = True
        Me.Timer_Foot.Interval = 1500
        '
        'Hlp
        '
        Me.Hlp.HelpNamespace = System.Windows.Forms.Application.StartupPath & "\Help\Help.chm"
        '
        'TimerConnection
        '
        Me.TimerConnection.Interval = 10000
        '
        'TimerConnect
        '
        Me.TimerConnect.Interval = 500
        '
        'xmpp_strip
        '
        Me.xmpp_strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.strip1, Me.imgStatus, Me.lblStatus})
        Me.xmpp_strip.Location = New System.Drawing.Point(0, 697)
        Me.xmpp_strip.Name = "xmpp_strip"
        Me.xmpp_strip.Size = New System.Drawing.Size(1273, 22)
        Me.xmpp_strip.TabIndex = 14
        Me.xmpp_strip.Text = "StatusStrip1"
        '
        'strip1
        '
        Me.strip1.Name = "strip1"
        Me.strip1.Size = New System.Drawing.Size(139, 17)
        Me.strip1.Text = "XMPP Connection Status"
        '
        'imgStatus
        '
        Me.imgStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.imgStatus.Image = My.Resources.Resources.Red_Dot_Small
        Me.imgStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.imgStatus.Name = "imgStatus"
        Me.imgStatus.Size = New System.Drawing.Size(32, 20)
        Me.imgStatus.Text = "XMPP Connection"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripMenuItem3.Text = "Piutang"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem4.Text = "Penerimaan Angsuran Kredit Bulanan"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem5.Text = "Penarikan Tabungan Wajib"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem6.Text = "Penyesuaian Data Nasabah Lama"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9})
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(89, 20)
        Me.ToolStripMenuItem7.Text = "Tabungan"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItem8.Text = "Transaksi"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = CType(resources.GetObject("ToolStripMenuItem9.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItem9.Text = "Bunga Tabungan"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13})
        Me.ToolStripMenuItem10.Image = CType(resources.GetObject("ToolStripMenuItem10.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(82, 20)
        Me.ToolStripMenuItem10.Text = "Deposito"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Image = CType(resources.GetObject("ToolStripMenuItem11.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem11.Text = "Penarikan Deposito"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = CType(resources.GetObject("ToolStripMenuItem12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem12.Text = "Penarikan Bunga Deposito"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Image = CType(resources.GetObject("ToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(263, 22)
        Me.ToolStripMenuItem13.Text = "Daftar Penarikan Deposito Otomatis"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = CType(resources.GetObject("ToolStripMenuItem14.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(137, 20)
        Me.ToolStripMenuItem14.Text = "Simpanan Anggota"
        '
        'LogAktifitasMenuItem
        '
        Me.LogAktifitasMenuItem.Image = CType(resources.GetObject("LogAktifitasMenuItem.Image"), System.Drawing.Image)
        Me.LogAktifitasMenuItem.Name = "LogAktifitasMenuItem"
        Me.LogAktifitasMenuItem.Size = New System.Drawing.Size(230, 30)
        Me.LogAktifitasMenuItem.Text = "Log Aktifitas"
        '
        'MDI_Parent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1273, 741)
        Me.ControlBox = False
        Me.Controls.Add(Me.xmpp_strip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDI_Parent"
        Me.Text = "SIMPAN PINJAM"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.xmpp_strip.ResumeLayout(False)
        Me.xmpp_strip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
