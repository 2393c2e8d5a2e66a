<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_Laporan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_Laporan))
        Me.btnKredit = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDeposito = New System.Windows.Forms.Button()
        Me.btnTabungan = New System.Windows.Forms.Button()
        Me.Context_Kredit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DaftarNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealisasiKreditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNominatifToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenerimaanAngsuranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemuaNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerNasabahToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JatuhTempoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TunggakanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PenarikanTabunganWajibToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlasifikasiKreditSumariesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KlasifikasiKreditDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Tabungan = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DaftarNasabahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiTabunganToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemuaNasabahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerNasabahToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerUserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BebanBungaBulananToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Deposito = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DaftarNasabahToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BebanBungaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JatuhTempoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.IconHome = New System.Windows.Forms.ImageList(Me.components)
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.btnAnggota = New System.Windows.Forms.Button()
        Me.Context_Anggota = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DaftarAnggotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpananAnggotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BulanSahamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BulanSahamTotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PembagianSHU = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNasabahPerKolektorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Kredit.SuspendLayout()
        Me.Context_Tabungan.SuspendLayout()
        Me.Context_Deposito.SuspendLayout()
        Me.Context_Anggota.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnKredit
        '
        Me.btnKredit.BackColor = System.Drawing.Color.Transparent
        Me.btnKredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKredit.FlatAppearance.BorderSize = 0
        Me.btnKredit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnKredit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnKredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKredit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKredit.ImageIndex = 0
        Me.btnKredit.ImageList = Me.IconColour
        Me.btnKredit.Location = New System.Drawing.Point(135, 37)
        Me.btnKredit.Name = "btnKredit"
        Me.btnKredit.Size = New System.Drawing.Size(200, 200)
        Me.btnKredit.TabIndex = 2
        Me.btnKredit.Text = "Kredit"
        Me.btnKredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKredit.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "Bookmarks.png")
        Me.IconColour.Images.SetKeyName(1, "Bookmarks alt.png")
        Me.IconColour.Images.SetKeyName(2, "Devices.png")
        Me.IconColour.Images.SetKeyName(3, "Android.png")
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "backspace-128.png")
        Me.IconList.Images.SetKeyName(1, "mastercard-128.png")
        Me.IconList.Images.SetKeyName(2, "cash_receiving-128.png")
        Me.IconList.Images.SetKeyName(3, "money_bag-128.png")
        '
        'btnDeposito
        '
        Me.btnDeposito.BackColor = System.Drawing.Color.Transparent
        Me.btnDeposito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeposito.FlatAppearance.BorderSize = 0
        Me.btnDeposito.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDeposito.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDeposito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeposito.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeposito.ImageIndex = 2
        Me.btnDeposito.ImageList = Me.IconColour
        Me.btnDeposito.Location = New System.Drawing.Point(135, 363)
        Me.btnDeposito.Name = "btnDeposito"
        Me.btnDeposito.Size = New System.Drawing.Size(200, 200)
        Me.btnDeposito.TabIndex = 6
        Me.btnDeposito.Text = "Deposito"
        Me.btnDeposito.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDeposito.UseVisualStyleBackColor = False
        '
        'btnTabungan
        '
        Me.btnTabungan.BackColor = System.Drawing.Color.Transparent
        Me.btnTabungan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTabungan.FlatAppearance.BorderSize = 0
        Me.btnTabungan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTabungan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTabungan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTabungan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTabungan.ImageIndex = 1
        Me.btnTabungan.ImageList = Me.IconColour
        Me.btnTabungan.Location = New System.Drawing.Point(683, 37)
        Me.btnTabungan.Name = "btnTabungan"
        Me.btnTabungan.Size = New System.Drawing.Size(200, 200)
        Me.btnTabungan.TabIndex = 7
        Me.btnTabungan.Text = "Tabungan"
        Me.btnTabungan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTabungan.UseVisualStyleBackColor = False
        '
        'Context_Kredit
        '
        Me.Context_Kredit.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Kredit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarNasabahToolStripMenuItem, Me.RealisasiKreditToolStripMenuItem, Me.DaftarNominatifToolStripMenuItem, Me.PenerimaanAngsuranToolStripMenuItem, Me.JatuhTempoToolStripMenuItem, Me.TunggakanToolStripMenuItem, Me.PenarikanTabunganWajibToolStripMenuItem1, Me.KlasifikasiKreditSumariesToolStripMenuItem, Me.KlasifikasiKreditDetailToolStripMenuItem})
        Me.Context_Kredit.Name = "ContextMenu"
        Me.Context_Kredit.Size = New System.Drawing.Size(217, 202)
        '
        'DaftarNasabahToolStripMenuItem
        '
        Me.DaftarNasabahToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DaftarNasabahToolStripMenuItem.Name = "DaftarNasabahToolStripMenuItem"
        Me.DaftarNasabahToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.DaftarNasabahToolStripMenuItem.Text = "Daftar Nasabah"
        '
        'RealisasiKreditToolStripMenuItem
        '
        Me.RealisasiKreditToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RealisasiKreditToolStripMenuItem.Name = "RealisasiKreditToolStripMenuItem"
        Me.RealisasiKreditToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.RealisasiKreditToolStripMenuItem.Text = "Realisasi Kredit"
        '
        'DaftarNominatifToolStripMenuItem
        '
        Me.DaftarNominatifToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DaftarNominatifToolStripMenuItem.Name = "DaftarNominatifToolStripMenuItem"
        Me.DaftarNominatifToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.DaftarNominatifToolStripMenuItem.Text = "Daftar Nominatif"
        '
        'PenerimaanAngsuranToolStripMenuItem
        '
        Me.PenerimaanAngsuranToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SemuaNasabahToolStripMenuItem, Me.PerNasabahToolStripMenuItem, Me.PerUserToolStripMenuItem})
        Me.PenerimaanAngsuranToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PenerimaanAngsuranToolStripMenuItem.Name = "PenerimaanAngsuranToolStripMenuItem"
        Me.PenerimaanAngsuranToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.PenerimaanAngsuranToolStripMenuItem.Text = "Penerimaan Angsuran"
        '
        'SemuaNasabahToolStripMenuItem
        '
        Me.SemuaNasabahToolStripMenuItem.Name = "SemuaNasabahToolStripMenuItem"
        Me.SemuaNasabahToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SemuaNasabahToolStripMenuItem.Text = "Semua Nasabah"
        '
        'PerNasabahToolStripMenuItem
        '
        Me.PerNasabahToolStripMenuItem.Name = "PerNasabahToolStripMenuItem"
        Me.PerNasabahToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PerNasabahToolStripMenuItem.Text = "Per Nasabah"
        '
        'PerUserToolStripMenuItem
        '
        Me.PerUserToolStripMenuItem.Name = "PerUserToolStripMenuItem"
        Me.PerUserToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PerUserToolStripMenuItem.Text = "Per User"
        '
        'JatuhTempoToolStripMenuItem
        '
        Me.JatuhTempoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.JatuhTempoToolStripMenuItem.Name = "JatuhTempoToolStripMenuItem"
        Me.JatuhTempoToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.JatuhTempoToolStripMenuItem.Text = "Jatuh Tempo"
        '
        'TunggakanToolStripMenuItem
        '
        Me.TunggakanToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TunggakanToolStripMenuItem.Name = "TunggakanToolStripMenuItem"
        Me.TunggakanToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.TunggakanToolStripMenuItem.Text = "Tunggakan"
        '
        'PenarikanTabunganWajibToolStripMenuItem1
        '
        Me.PenarikanTabunganWajibToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PenarikanTabunganWajibToolStripMenuItem1.Name = "PenarikanTabunganWajibToolStripMenuItem1"
        Me.PenarikanTabunganWajibToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.PenarikanTabunganWajibToolStripMenuItem1.Text = "Penarikan Tabungan Wajib"
        '
        'KlasifikasiKreditSumariesToolStripMenuItem
        '
        Me.KlasifikasiKreditSumariesToolStripMenuItem.Name = "KlasifikasiKreditSumariesToolStripMenuItem"
        Me.KlasifikasiKreditSumariesToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.KlasifikasiKreditSumariesToolStripMenuItem.Text = "Klasifikasi Kredit Sumaries"
        '
        'KlasifikasiKreditDetailToolStripMenuItem
        '
        Me.KlasifikasiKreditDetailToolStripMenuItem.Name = "KlasifikasiKreditDetailToolStripMenuItem"
        Me.KlasifikasiKreditDetailToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.KlasifikasiKreditDetailToolStripMenuItem.Text = "Klasifikasi Kredit Detail"
        '
        'Context_Tabungan
        '
        Me.Context_Tabungan.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Tabungan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarNasabahToolStripMenuItem1, Me.DaftarNasabahPerKolektorToolStripMenuItem, Me.TransaksiTabunganToolStripMenuItem, Me.BebanBungaBulananToolStripMenuItem})
        Me.Context_Tabungan.Name = "ContextMenu"
        Me.Context_Tabungan.Size = New System.Drawing.Size(223, 114)
        '
        'DaftarNasabahToolStripMenuItem1
        '
        Me.DaftarNasabahToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DaftarNasabahToolStripMenuItem1.Name = "DaftarNasabahToolStripMenuItem1"
        Me.DaftarNasabahToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.DaftarNasabahToolStripMenuItem1.Text = "Daftar Nasabah"
        '
        'TransaksiTabunganToolStripMenuItem
        '
        Me.TransaksiTabunganToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SemuaNasabahToolStripMenuItem1, Me.PerNasabahToolStripMenuItem1, Me.PerKolektorToolStripMenuItem, Me.PerUserToolStripMenuItem1})
        Me.TransaksiTabunganToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TransaksiTabunganToolStripMenuItem.Name = "TransaksiTabunganToolStripMenuItem"
        Me.TransaksiTabunganToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.TransaksiTabunganToolStripMenuItem.Text = "Transaksi Tabungan"
        '
        'SemuaNasabahToolStripMenuItem1
        '
        Me.SemuaNasabahToolStripMenuItem1.Name = "SemuaNasabahToolStripMenuItem1"
        Me.SemuaNasabahToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.SemuaNasabahToolStripMenuItem1.Text = "Semua Nasabah"
        '
        'PerNasabahToolStripMenuItem1
        '
        Me.PerNasabahToolStripMenuItem1.Name = "PerNasabahToolStripMenuItem1"
        Me.PerNasabahToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.PerNasabahToolStripMenuItem1.Text = "Per Nasabah"
        '
        'PerKolektorToolStripMenuItem
        '
        Me.PerKolektorToolStripMenuItem.Name = "PerKolektorToolStripMenuItem"
        Me.PerKolektorToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PerKolektorToolStripMenuItem.Text = "Per Kolektor"
        '
        'PerUserToolStripMenuItem1
        '
        Me.PerUserToolStripMenuItem1.Name = "PerUserToolStripMenuItem1"
        Me.PerUserToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.PerUserToolStripMenuItem1.Text = "Per User"
        '
        'BebanBungaBulananToolStripMenuItem
        '
        Me.BebanBungaBulananToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BebanBungaBulananToolStripMenuItem.Name = "BebanBungaBulananToolStripMenuItem"
        Me.BebanBungaBulananToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.BebanBungaBulananToolStripMenuItem.Text = "Beban Bunga Bulanan"
        '
        'Context_Deposito
        '
        Me.Context_Deposito.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Deposito.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarNasabahToolStripMenuItem2, Me.BebanBungaToolStripMenuItem, Me.JatuhTempoToolStripMenuItem1})
        Me.Context_Deposito.Name = "ContextMenu"
        Me.Context_Deposito.Size = New System.Drawing.Size(156, 70)
        '
        'DaftarNasabahToolStripMenuItem2
        '
        Me.DaftarNasabahToolStripMenuItem2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DaftarNasabahToolStripMenuItem2.Name = "DaftarNasabahToolStripMenuItem2"
        Me.DaftarNasabahToolStripMenuItem2.Size = New System.Drawing.Size(155, 22)
        Me.DaftarNasabahToolStripMenuItem2.Text = "Daftar Nasabah"
        '
        'BebanBungaToolStripMenuItem
        '
        Me.BebanBungaToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BebanBungaToolStripMenuItem.Name = "BebanBungaToolStripMenuItem"
        Me.BebanBungaToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.BebanBungaToolStripMenuItem.Text = "Beban Bunga"
        '
        'JatuhTempoToolStripMenuItem1
        '
        Me.JatuhTempoToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.JatuhTempoToolStripMenuItem1.Name = "JatuhTempoToolStripMenuItem1"
        Me.JatuhTempoToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.JatuhTempoToolStripMenuItem1.Text = "Jatuh Tempo"
        '
        'btnBack
        '
        Me.btnBack.AutoSize = True
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.FlatAppearance.BorderSize = 0
        Me.btnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBack.ImageIndex = 0
        Me.btnBack.ImageList = Me.IconHome
        Me.btnBack.Location = New System.Drawing.Point(12, 12)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(117, 69)
        Me.btnBack.TabIndex = 13
        Me.btnBack.Text = "Home"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'IconHome
        '
        Me.IconHome.ImageStream = CType(resources.GetObject("IconHome.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconHome.TransparentColor = System.Drawing.Color.Transparent
        Me.IconHome.Images.SetKeyName(0, "Windows 8.png")
        '
        'lblMinimize
        '
        Me.lblMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMinimize.AutoSize = True
        Me.lblMinimize.BackColor = System.Drawing.Color.Transparent
        Me.lblMinimize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimize.LinkColor = System.Drawing.Color.Black
        Me.lblMinimize.Location = New System.Drawing.Point(859, 9)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(83, 17)
        Me.lblMinimize.TabIndex = 17
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
        '
        'btnAnggota
        '
        Me.btnAnggota.BackColor = System.Drawing.Color.Transparent
        Me.btnAnggota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnggota.FlatAppearance.BorderSize = 0
        Me.btnAnggota.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAnggota.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAnggota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnggota.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnggota.ImageIndex = 3
        Me.btnAnggota.ImageList = Me.IconColour
        Me.btnAnggota.Location = New System.Drawing.Point(683, 363)
        Me.btnAnggota.Name = "btnAnggota"
        Me.btnAnggota.Size = New System.Drawing.Size(200, 200)
        Me.btnAnggota.TabIndex = 18
        Me.btnAnggota.Text = "Anggota"
        Me.btnAnggota.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnggota.UseVisualStyleBackColor = False
        '
        'Context_Anggota
        '
        Me.Context_Anggota.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Anggota.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaftarAnggotaToolStripMenuItem, Me.SimpananAnggotaToolStripMenuItem, Me.BulanSahamToolStripMenuItem, Me.BulanSahamTotalToolStripMenuItem, Me.PembagianSHU})
        Me.Context_Anggota.Name = "ContextMenu"
        Me.Context_Anggota.Size = New System.Drawing.Size(177, 114)
        '
        'DaftarAnggotaToolStripMenuItem
        '
        Me.DaftarAnggotaToolStripMenuItem.Name = "DaftarAnggotaToolStripMenuItem"
        Me.DaftarAnggotaToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DaftarAnggotaToolStripMenuItem.Text = "Daftar Anggota"
        '
        'SimpananAnggotaToolStripMenuItem
        '
        Me.SimpananAnggotaToolStripMenuItem.Name = "SimpananAnggotaToolStripMenuItem"
        Me.SimpananAnggotaToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.SimpananAnggotaToolStripMenuItem.Text = "Simpanan Anggota"
        '
        'BulanSahamToolStripMenuItem
        '
        Me.BulanSahamToolStripMenuItem.Name = "BulanSahamToolStripMenuItem"
        Me.BulanSahamToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.BulanSahamToolStripMenuItem.Text = "Bulan Saham"
        '
        'BulanSahamTotalToolStripMenuItem
        '
        Me.BulanSahamTotalToolStripMenuItem.Name = "BulanSahamTotalToolStripMenuItem"
        Me.BulanSahamTotalToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.BulanSahamTotalToolStripMenuItem.Text = "Tahun Saham"
        '
        'PembagianSHU
        '
        Me.PembagianSHU.Name = "PembagianSHU"
        Me.PembagianSHU.Size = New System.Drawing.Size(176, 22)
        Me.PembagianSHU.Text = "Pembagian SHU"
        '
        'DaftarNasabahPerKolektorToolStripMenuItem
        '
        Me.DaftarNasabahPerKolektorToolStripMenuItem.Name = "DaftarNasabahPerKolektorToolStripMenuItem"
        Me.DaftarNasabahPerKolektorToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DaftarNasabahPerKolektorToolStripMenuItem.Text = "Daftar Nasabah Per Kolektor"
        '
        'Menu_Laporan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(954, 709)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnKredit)
        Me.Controls.Add(Me.btnTabungan)
        Me.Controls.Add(Me.btnDeposito)
        Me.Controls.Add(Me.btnAnggota)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Menu_Laporan"
        Me.ShowInTaskbar = False
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Context_Kredit.ResumeLayout(False)
        Me.Context_Tabungan.ResumeLayout(False)
        Me.Context_Deposito.ResumeLayout(False)
        Me.Context_Anggota.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnKredit As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnDeposito As System.Windows.Forms.Button
    Friend WithEvents btnTabungan As System.Windows.Forms.Button
    Friend WithEvents Context_Kredit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DaftarNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealisasiKreditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNominatifToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenerimaanAngsuranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SemuaNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerNasabahToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JatuhTempoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TunggakanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PenarikanTabunganWajibToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Tabungan As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BebanBungaBulananToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransaksiTabunganToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SemuaNasabahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerNasabahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNasabahToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Deposito As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DaftarNasabahToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BebanBungaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JatuhTempoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents IconHome As System.Windows.Forms.ImageList
    Friend WithEvents IconColour As System.Windows.Forms.ImageList
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
    Friend WithEvents KlasifikasiKreditSumariesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KlasifikasiKreditDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerUserToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAnggota As System.Windows.Forms.Button
    Friend WithEvents Context_Anggota As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DaftarAnggotaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpananAnggotaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BulanSahamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BulanSahamTotalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PembagianSHU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaftarNasabahPerKolektorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
