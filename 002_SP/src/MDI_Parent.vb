' Declares the controls and state of a Windows Forms form. The controls are a menu strip with many
' menu items, two status strips with labels and split buttons, four timers, a background worker,
' an image list, a tool tip and a help provider. The rest are public and private fields holding
' strings, numbers and flags. Each control field is declared WithEvents, so handler methods can
' bind to its events with Handles clauses. Any code holding a reference to the form can read and
' set the public fields. The Imports line makes It an alias for the Microsoft.Win32.Registry
' class, valid within this source file only.
Imports It = Microsoft.Win32.Registry

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI_Parent
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a new ToolTip to it moves every Handles-bound
    ''' handler from the old instance to the new one, and assigning Nothing unhooks them all. The
    ''' same holds for each control field below. Friend access lets any code in the same assembly
    ''' reach these controls directly.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each menu item below has its own field so code can enable, hide, relabel or handle it
    ''' individually. Code refers to the field name, not the text the user sees, so renaming a field
    ''' turns every Handles clause and reference that uses the old name into a compile error.
    ''' </summary>
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MasterDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKredit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNasabah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPiutangTrx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSimpanan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPB_Transaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeposito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAkuntansiLap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLAJUM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLABB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLAKeuangan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPencarian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAccountList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaldoAwal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoJurnal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTutupBuku As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBatalTutupBuku As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A separator draws a dividing line and is not meant to be clicked. Having a field still lets
    ''' code set its Visible property, for example to hide it together with the items it divides so
    ''' no stray line is left behind.
    ''' </summary>
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMaintenance As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Same rules as the other separator. The numeric suffixes in names like this one carry no
    ''' ordering meaning, so code must not rely on them to find or sort items.
    ''' </summary>
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AktivasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The status label fields declared after this strip, such as FooterUserID, FooterUserName,
    ''' FooterDate and footerTime, expose a Text property that code can assign at runtime. A label
    ''' shows whatever string was last assigned, so a label updated on a schedule is only as current
    ''' as its last update.
    ''' </summary>
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterUserID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents footerTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterLT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterLicence As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterCopyRight As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTabunganTrx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBS_Transaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBS_Bunga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAkuntansiTrx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBKM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBKK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMUT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNonKas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAuto_Trx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaporanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPiutangLap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_Nasabah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_JT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTabunganLap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBS_Nasabah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDepositoLap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBJ_Nasabah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_Tunggakan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDepositoTrx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBJ_Transaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBJ_Bunga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_Angsuran As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBS_Bunga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBJ_Bunga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBS_Transaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPerusahaan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBJ_JT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPB_TW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_Nominatif As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AktivaTetapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents footerWeb As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuLPB_Realisasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SemuaNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SemuaNasabahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerNasabahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPB_Penyesuaian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBJ_Bunga_List As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. A Tick
    ''' handler may therefore update controls directly, and ticks never overlap. A slow handler
    ''' delays later ticks and freezes the interface meanwhile. Interval is in milliseconds, and the
    ''' timer ticks only while Enabled is True.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    ''' <summary>
    ''' A separate timer has its own Interval and Enabled state, so it can run on a different
    ''' schedule from Timer and be stopped without affecting it.
    ''' </summary>
    Friend WithEvents Timer_Foot As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuServerSetting As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ImageList holds images at one common ImageSize and scales any image added at another
    ''' size. Items refer to its images by index or by key.
    ''' </summary>
    Friend WithEvents MenuImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BantuanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A HelpProvider adds HelpKeyword, HelpNavigator and HelpString extender properties to
    ''' controls. Pressing F1 on a control with these set opens the help file named by
    ''' HelpNamespace, or shows the help string as a popup when no namespace is set.
    ''' </summary>
    Friend WithEvents Hlp As System.Windows.Forms.HelpProvider
    Friend WithEvents btnSwitch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerUserToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBS_NasabahKolektor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPengurus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHakAkses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLPB_Nasabah_Jaminan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTunggakanByNoRek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTunggakanByLama As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTunggakanByJumlah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenerimaanDepositoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenarikanDepositoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OSKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' When RunWorkerAsync is called from the UI thread, DoWork runs on a thread-pool thread, while
    ''' ProgressChanged and RunWorkerCompleted are raised back on the UI thread. A DoWork handler
    ''' must not touch controls. Calling RunWorkerAsync while IsBusy is True throws
    ''' InvalidOperationException. An exception thrown inside DoWork does not propagate but arrives
    ''' in RunWorkerCompleted as e.Error.
    ''' </summary>
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents CheckUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCALDATRO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJenisCALDATRO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCALDATROTrx_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCALDATROTrx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCALDATROBunga As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like every menu item here, this one does nothing by itself when clicked; its effect comes
    ''' entirely from whatever handler is bound to its Click event.
    ''' </summary>
    Friend WithEvents btnLogout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLTBB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdministrasiKreditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKreditBulanan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKRK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKRKTrx_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKRKTrx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKRKBunga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKRKPindah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLKRK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratPeringatanToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CetakRekeningKoranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NasabahJatuhTempoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NasabahJatuhTempoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKRKPerpanjang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NasabahOverLimitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCrossCek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBJPerpanjang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCALDATROPerpanjang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPBPerpanjang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByKlasifikasiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBS_Tutup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenutupanTabunganToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlokasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKelompok As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWilayah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupByWilayahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNasabahPerWilayahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem38 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNasabahPerWilayahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SektorKreditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlokasiKreditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RekapToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RekapToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetupLK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResmiDinasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblServerTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A ToolStripSplitButton has two regions. Clicking the button part raises ButtonClick, and
    ''' choosing an entry from the arrow's list raises DropDownItemClicked, so a handler for the
    ''' button action should handle ButtonClick.
    ''' </summary>
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A status label keeps its text until code replaces it, so version text shown here reflects
    ''' only what was last assigned to Text.
    ''' </summary>
    Friend WithEvents lblVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTBS_Pindah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProsesJurnalHarianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetupKlasifikasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCALDATROTabel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KreditLunasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProsesLaporanKomparatifToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSBlastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerWilayahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNasabahPeriodicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerWilayahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerWilayahToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KolektifPerKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Master_Bank_Sampah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterDataSampahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterDataTabunganSampahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankSampahmnuTransaksi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankSampahLaporanMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiPerNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTBJPerubahan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KlasifikasiKreditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarInternetBankingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RekapTransaksiKolektifToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJenisTBS As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Same UI-thread timer rules as Timer. TimerConnection and TimerConnect are separate instances
    ''' with independent Interval and Enabled values, so starting or stopping one leaves the other
    ''' as it was.
    ''' </summary>
    Friend WithEvents TimerConnection As System.Windows.Forms.Timer
    Friend WithEvents TimerConnect As System.Windows.Forms.Timer
    ''' <summary>
    ''' A second StatusStrip. A StatusStrip docks to the bottom by default, so two of them stack
    ''' along the bottom edge rather than overlap unless Dock is changed.
    ''' </summary>
    Friend WithEvents xmpp_strip As System.Windows.Forms.StatusStrip
    Friend WithEvents strip1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Same two-region behaviour as btnRefresh. ButtonClick and DropDownItemClicked fire for
    ''' different parts of the control.
    ''' </summary>
    Friend WithEvents imgStatus As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuSetupSandi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetupSandiNeraca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetupSandiRL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSektor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoDebetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallTelegramBOTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PPOBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabunganBaruToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKolektor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabunganWajibKreditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarSaldoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenarikanTabunganWajibToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByNoRekeningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortBySaldoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortByNoRekeningToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortBySaldoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NasabahUlangTahunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RekapPerKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailPerKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TagihanDanPembayaranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrystalReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarAktivaTetapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogAktifitasMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Public String fields start as Nothing until assigned, and nothing here checks what gets
    ''' stored. VB's = operator treats Nothing as equal to an empty string, but calling a String
    ''' method such as Trim or Length on Nothing throws NullReferenceException. Code reading these
    ''' fields must allow for the unassigned case.
    ''' </summary>
    Public Kas As String
    Public Piutang_Bulanan As String
    Public Piutang_Musiman As String
    Public Pendapatan_YMH_Diterima As String
    Public Pendapatan_Bunga As String
    Public Pendapatan_Denda As String
    Public Pendapatan_Adm As String
    Public Tab_Wajib As String
    Public Simpanan_Sukarela As String
    Public By_Bunga_SS As String
    Public Deposito As String
    Public By_Bunga_deposito As String
    Public Biaya_Stok As String
    Public Laba_Ditahan As String

    ''' <summary>
    ''' These are separate fields from the similarly spelled Simpanan_Sukarela above. Writing
    ''' SimpananSukarela leaves Simpanan_Sukarela unchanged, and the reverse also holds, so code
    ''' must use the intended spelling.
    ''' </summary>
    Public SimpananPokok As String
    Public SimpananWajib As String
    Public SimpananSukarela As String

    ''' <summary>
    ''' Same String rules as the fields above: Nothing until assigned, and any code with a reference
    ''' to the form can overwrite them.
    ''' </summary>
    Public CALDATRO As String
    Public Bunga_CALDATRO As String
    Public KRK As String
    Public Bunga_KRK As String
    Public Denda_KRK As String
    Public Bunga_Giro As String
    Public Materai As String
    Public Notaris As String
    Public Asuransi As String
    Public BS As String
    Public BS_Debet As String

    Public Pajak_Bunga As String
    ''' <summary>
    ''' Pajak_Bunga_Deposito is the only Double among the public fields. It starts at 0.0 and can
    ''' enter arithmetic directly. The String fields need conversion first, and CDbl reads text
    ''' using the current culture, so a value written with a period as the decimal separator is read
    ''' differently where the separator is a comma.
    ''' </summary>
    Public Pajak_Bunga_Deposito As Double

    ''' <summary>
    ''' Plain public Strings like the others, defaulting to Nothing until assigned.
    ''' </summary>
    Public TBS_Splited As String
    Public TBJ_Splited As String

    'PPOB SETUP
    Public PPOB As String
    ''' <summary>
    ''' PPPOB is a separate field from PPOB despite the similar name. Each holds its own value.
    ''' </summary>
    Public PPPOB As String

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only code inside the class can reach them.
    ''' NoAnggota is an Integer and starts at 0.
    ''' </summary>
    Dim NoAnggota As Integer
    ''' <summary>
    ''' These Doubles start at 0.0. Double is binary floating point: 0.1 plus 0.2 gives
    ''' 0.30000000000000004, not 0.3. Sums of amounts kept here can differ slightly from decimal
    ''' arithmetic, and comparing them for equality needs rounding first.
    ''' </summary>
    Dim SP As Double
    Dim SW As Double
    Dim SS As Double
    Dim Jumlah As Double
    Dim Bulan_Saham As Double
    ''' <summary>
    ''' A private flag that starts as False and changes only when code inside the class assigns it.
    ''' </summary>
    Dim Logout As Boolean

    ''' <summary>
    ''' A public flag that starts as False. Any code holding a reference to the form can set it.
    ''' </summary>
    Public ClosetoUpdate As Boolean

    ''' <summary>
    ''' Private Strings that start as Nothing, so they must be assigned before String methods are
    ''' called on them.
    ''' </summary>
    Dim Lattest As String
    Dim Link As String
    Dim Note As String
    ''' <summary>
    ''' A public flag that starts as False until assigned. Code elsewhere can read or change it
    ''' through a reference to the form.
    ''' </summary>
    Public XMPP_Status As Boolean
End Class
