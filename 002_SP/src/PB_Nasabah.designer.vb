Partial Class PB_Nasabah
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PB_Nasabah))
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.txtNamaKolektor = New System.Windows.Forms.TextBox()
        Me.btnCariKolektor = New System.Windows.Forms.Button()
        Me.txtKolektor = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboKelompok = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.btnCariAdm = New System.Windows.Forms.Button()
        Me.txtAsuransi = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNotaris = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboSektor = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboAlokasi = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtPK = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnCariTBS = New System.Windows.Forms.Button()
        Me.txtTBS_Rek = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Chk_Lama = New System.Windows.Forms.CheckBox()
        Me.txtMaterai = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnNewRek = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txtRealisasi = New System.Windows.Forms.DateTimePicker()
        Me.txtJurnal_ID = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtTab_WajibIDR = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAdmIDR = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAngsuran = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblJW = New System.Windows.Forms.Label()
        Me.cboJenis = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtJaminan = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.txtNo_ID = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtJT = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTab_Wajib = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAdm = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPinjaman = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtBunga = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNo_Rek = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailNasabahKartuKreditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuktiKasKeluarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuktiKasMasukToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RincianPenerimaanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IlustrasiPembayaranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPerjanjianPinjamanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPengakuanHutangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratKuasaMenjualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratJaminanKuasaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyaratSyaratFEOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuktiPenyerahanBarangJaminanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratLainLainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ContextLayout = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboAkun = New System.Windows.Forms.ComboBox()
        Me.GroupBox.SuspendLayout()
        Me.ContextMenu.SuspendLayout()
        Me.ContextLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Label28)
        Me.GroupBox.Controls.Add(Me.cboAkun)
        Me.GroupBox.Controls.Add(Me.txtNamaKolektor)
        Me.GroupBox.Controls.Add(Me.btnCariKolektor)
        Me.GroupBox.Controls.Add(Me.txtKolektor)
        Me.GroupBox.Controls.Add(Me.Label26)
        Me.GroupBox.Controls.Add(Me.cboKelompok)
        Me.GroupBox.Controls.Add(Me.Label12)
        Me.GroupBox.Controls.Add(Me.txtAlamat)
        Me.GroupBox.Controls.Add(Me.btnLayout)
        Me.GroupBox.Controls.Add(Me.btnCariAdm)
        Me.GroupBox.Controls.Add(Me.txtAsuransi)
        Me.GroupBox.Controls.Add(Me.Label27)
        Me.GroupBox.Controls.Add(Me.txtNotaris)
        Me.GroupBox.Controls.Add(Me.Label25)
        Me.GroupBox.Controls.Add(Me.cboSektor)
        Me.GroupBox.Controls.Add(Me.Label24)
        Me.GroupBox.Controls.Add(Me.cboAlokasi)
        Me.GroupBox.Controls.Add(Me.Label23)
        Me.GroupBox.Controls.Add(Me.txtPK)
        Me.GroupBox.Controls.Add(Me.Label22)
        Me.GroupBox.Controls.Add(Me.btnCariTBS)
        Me.GroupBox.Controls.Add(Me.txtTBS_Rek)
        Me.GroupBox.Controls.Add(Me.Label21)
        Me.GroupBox.Controls.Add(Me.Chk_Lama)
        Me.GroupBox.Controls.Add(Me.txtMaterai)
        Me.GroupBox.Controls.Add(Me.Label16)
        Me.GroupBox.Controls.Add(Me.CR)
        Me.GroupBox.Controls.Add(Me.btnNewRek)
        Me.GroupBox.Controls.Add(Me.btnPrint)
        Me.GroupBox.Controls.Add(Me.txtRealisasi)
        Me.GroupBox.Controls.Add(Me.txtJurnal_ID)
        Me.GroupBox.Controls.Add(Me.Label20)
        Me.GroupBox.Controls.Add(Me.btnNew)
        Me.GroupBox.Controls.Add(Me.txtTab_WajibIDR)
        Me.GroupBox.Controls.Add(Me.Label15)
        Me.GroupBox.Controls.Add(Me.txtAdmIDR)
        Me.GroupBox.Controls.Add(Me.Label19)
        Me.GroupBox.Controls.Add(Me.txtAngsuran)
        Me.GroupBox.Controls.Add(Me.Label18)
        Me.GroupBox.Controls.Add(Me.lblJW)
        Me.GroupBox.Controls.Add(Me.cboJenis)
        Me.GroupBox.Controls.Add(Me.Label11)
        Me.GroupBox.Controls.Add(Me.txtNama)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.txtJaminan)
        Me.GroupBox.Controls.Add(Me.Label5)
        Me.GroupBox.Controls.Add(Me.btnCari)
        Me.GroupBox.Controls.Add(Me.txtNo_ID)
        Me.GroupBox.Controls.Add(Me.Label10)
        Me.GroupBox.Controls.Add(Me.txtJT)
        Me.GroupBox.Controls.Add(Me.Label9)
        Me.GroupBox.Controls.Add(Me.txtJW)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.txtTab_Wajib)
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.txtAdm)
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.txtPinjaman)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.btnTutup)
        Me.GroupBox.Controls.Add(Me.btnSimpan)
        Me.GroupBox.Controls.Add(Me.btnBatal)
        Me.GroupBox.Controls.Add(Me.Label4)
        Me.GroupBox.Controls.Add(Me.Label14)
        Me.GroupBox.Controls.Add(Me.txtBunga)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.txtNo_Rek)
        Me.GroupBox.Controls.Add(Me.Label13)
        Me.GroupBox.Location = New System.Drawing.Point(12, 0)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(541, 641)
        Me.GroupBox.TabIndex = 15
        Me.GroupBox.TabStop = False
        '
        'txtNamaKolektor
        '
        Me.txtNamaKolektor.Enabled = False
        Me.txtNamaKolektor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNamaKolektor.Location = New System.Drawing.Point(190, 553)
        Me.txtNamaKolektor.Name = "txtNamaKolektor"
        Me.txtNamaKolektor.Size = New System.Drawing.Size(266, 25)
        Me.txtNamaKolektor.TabIndex = 309
        '
        'btnCariKolektor
        '
        Me.btnCariKolektor.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCariKolektor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCariKolektor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariKolektor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariKolektor.ForeColor = System.Drawing.Color.Black
        Me.btnCariKolektor.Image = CType(resources.GetObject("btnCariKolektor.Image"), System.Drawing.Image)
        Me.btnCariKolektor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariKolektor.Location = New System.Drawing.Point(470, 553)
        Me.btnCariKolektor.Name = "btnCariKolektor"
        Me.btnCariKolektor.Size = New System.Drawing.Size(60, 25)
        Me.btnCariKolektor.TabIndex = 308
        Me.btnCariKolektor.Text = "Cari"
        Me.btnCariKolektor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariKolektor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCariKolektor.UseVisualStyleBackColor = True
        '
        'txtKolektor
        '
        Me.txtKolektor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKolektor.Location = New System.Drawing.Point(113, 553)
        Me.txtKolektor.Name = "txtKolektor"
        Me.txtKolektor.Size = New System.Drawing.Size(71, 25)
        Me.txtKolektor.TabIndex = 306
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label26.Location = New System.Drawing.Point(7, 556)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 17)
        Me.Label26.TabIndex = 307
        Me.Label26.Text = "Kolektor"
        '
        'cboKelompok
        '
        Me.cboKelompok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboKelompok.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboKelompok.FormattingEnabled = True
        Me.cboKelompok.Location = New System.Drawing.Point(113, 522)
        Me.cboKelompok.Name = "cboKelompok"
        Me.cboKelompok.Size = New System.Drawing.Size(417, 25)
        Me.cboKelompok.TabIndex = 303
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(6, 525)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 17)
        Me.Label12.TabIndex = 302
        Me.Label12.Text = "Kelompok Kredit"
        '
        'txtAlamat
        '
        Me.txtAlamat.Enabled = False
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamat.Location = New System.Drawing.Point(474, 75)
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(44, 25)
        Me.txtAlamat.TabIndex = 300
        Me.txtAlamat.Visible = False
        '
        'btnLayout
        '
        Me.btnLayout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLayout.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayout.ForeColor = System.Drawing.Color.Black
        Me.btnLayout.Image = CType(resources.GetObject("btnLayout.Image"), System.Drawing.Image)
        Me.btnLayout.Location = New System.Drawing.Point(461, 350)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(69, 39)
        Me.btnLayout.TabIndex = 298
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLayout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLayout.UseMnemonic = False
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'btnCariAdm
        '
        Me.btnCariAdm.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCariAdm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCariAdm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariAdm.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariAdm.ForeColor = System.Drawing.Color.Black
        Me.btnCariAdm.Image = CType(resources.GetObject("btnCariAdm.Image"), System.Drawing.Image)
        Me.btnCariAdm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariAdm.Location = New System.Drawing.Point(277, 460)
        Me.btnCariAdm.Name = "btnCariAdm"
        Me.btnCariAdm.Size = New System.Drawing.Size(60, 25)
        Me.btnCariAdm.TabIndex = 252
        Me.btnCariAdm.Text = "Cari"
        Me.btnCariAdm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariAdm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCariAdm.UseVisualStyleBackColor = True
        '
        'txtAsuransi
        '
        Me.txtAsuransi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAsuransi.Location = New System.Drawing.Point(334, 325)
        Me.txtAsuransi.Name = "txtAsuransi"
        Me.txtAsuransi.Size = New System.Drawing.Size(122, 25)
        Me.txtAsuransi.TabIndex = 250
        Me.txtAsuransi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label27.Location = New System.Drawing.Point(264, 328)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 251
        Me.Label27.Text = "Asuransi"
        '
        'txtNotaris
        '
        Me.txtNotaris.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNotaris.Location = New System.Drawing.Point(113, 322)
        Me.txtNotaris.Name = "txtNotaris"
        Me.txtNotaris.Size = New System.Drawing.Size(108, 25)
        Me.txtNotaris.TabIndex = 246
        Me.txtNotaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label25.Location = New System.Drawing.Point(6, 325)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 17)
        Me.Label25.TabIndex = 247
        Me.Label25.Text = "Notaris"
        '
        'cboSektor
        '
        Me.cboSektor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSektor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSektor.FormattingEnabled = True
        Me.cboSektor.Location = New System.Drawing.Point(113, 491)
        Me.cboSektor.Name = "cboSektor"
        Me.cboSektor.Size = New System.Drawing.Size(157, 25)
        Me.cboSektor.TabIndex = 245
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label24.Location = New System.Drawing.Point(6, 494)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 17)
        Me.Label24.TabIndex = 244
        Me.Label24.Text = "Sektor Kredit"
        '
        'cboAlokasi
        '
        Me.cboAlokasi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboAlokasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlokasi.FormattingEnabled = True
        Me.cboAlokasi.Location = New System.Drawing.Point(368, 491)
        Me.cboAlokasi.Name = "cboAlokasi"
        Me.cboAlokasi.Size = New System.Drawing.Size(162, 25)
        Me.cboAlokasi.TabIndex = 243
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label23.Location = New System.Drawing.Point(274, 494)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 17)
        Me.Label23.TabIndex = 242
        Me.Label23.Text = "Alokasi Kredit"
        '
        'txtPK
        '
        Me.txtPK.Enabled = False
        Me.txtPK.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPK.Location = New System.Drawing.Point(113, 460)
        Me.txtPK.Name = "txtPK"
        Me.txtPK.Size = New System.Drawing.Size(157, 25)
        Me.txtPK.TabIndex = 236
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label22.Location = New System.Drawing.Point(7, 463)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 22)
        Me.Label22.TabIndex = 235
        Me.Label22.Text = "No. Perjanjian"
        '
        'btnCariTBS
        '
        Me.btnCariTBS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCariTBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCariTBS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariTBS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCariTBS.ForeColor = System.Drawing.Color.Black
        Me.btnCariTBS.Image = CType(resources.GetObject("btnCariTBS.Image"), System.Drawing.Image)
        Me.btnCariTBS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCariTBS.Location = New System.Drawing.Point(277, 422)
        Me.btnCariTBS.Name = "btnCariTBS"
        Me.btnCariTBS.Size = New System.Drawing.Size(60, 25)
        Me.btnCariTBS.TabIndex = 234
        Me.btnCariTBS.Text = "Cari"
        Me.btnCariTBS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariTBS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCariTBS.UseVisualStyleBackColor = True
        '
        'txtTBS_Rek
        '
        Me.txtTBS_Rek.Enabled = False
        Me.txtTBS_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTBS_Rek.Location = New System.Drawing.Point(113, 422)
        Me.txtTBS_Rek.Name = "txtTBS_Rek"
        Me.txtTBS_Rek.Size = New System.Drawing.Size(157, 25)
        Me.txtTBS_Rek.TabIndex = 232
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(7, 422)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 41)
        Me.Label21.TabIndex = 233
        Me.Label21.Text = "No. Rek Auto Debet"
        '
        'Chk_Lama
        '
        Me.Chk_Lama.AutoSize = True
        Me.Chk_Lama.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chk_Lama.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Lama.Location = New System.Drawing.Point(374, 44)
        Me.Chk_Lama.Name = "Chk_Lama"
        Me.Chk_Lama.Size = New System.Drawing.Size(82, 19)
        Me.Chk_Lama.TabIndex = 231
        Me.Chk_Lama.Text = "Data Lama"
        Me.Chk_Lama.UseVisualStyleBackColor = True
        '
        'txtMaterai
        '
        Me.txtMaterai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMaterai.Location = New System.Drawing.Point(113, 291)
        Me.txtMaterai.Name = "txtMaterai"
        Me.txtMaterai.Size = New System.Drawing.Size(108, 25)
        Me.txtMaterai.TabIndex = 229
        Me.txtMaterai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(6, 294)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 17)
        Me.Label16.TabIndex = 230
        Me.Label16.Text = "Materai"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(321, 150)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(183, 10)
        Me.CR.TabIndex = 228
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'btnNewRek
        '
        Me.btnNewRek.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnNewRek.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNewRek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewRek.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewRek.ForeColor = System.Drawing.Color.Black
        Me.btnNewRek.Image = CType(resources.GetObject("btnNewRek.Image"), System.Drawing.Image)
        Me.btnNewRek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewRek.Location = New System.Drawing.Point(212, 13)
        Me.btnNewRek.Name = "btnNewRek"
        Me.btnNewRek.Size = New System.Drawing.Size(63, 25)
        Me.btnNewRek.TabIndex = 227
        Me.btnNewRek.Text = "Baru"
        Me.btnNewRek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewRek.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNewRek.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(461, 305)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(69, 39)
        Me.btnPrint.TabIndex = 226
        Me.btnPrint.Text = "Cetak"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtRealisasi
        '
        Me.txtRealisasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealisasi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtRealisasi.Location = New System.Drawing.Point(113, 137)
        Me.txtRealisasi.Name = "txtRealisasi"
        Me.txtRealisasi.Size = New System.Drawing.Size(108, 25)
        Me.txtRealisasi.TabIndex = 191
        '
        'txtJurnal_ID
        '
        Me.txtJurnal_ID.Enabled = False
        Me.txtJurnal_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJurnal_ID.Location = New System.Drawing.Point(375, 13)
        Me.txtJurnal_ID.Name = "txtJurnal_ID"
        Me.txtJurnal_ID.Size = New System.Drawing.Size(93, 25)
        Me.txtJurnal_ID.TabIndex = 189
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label20.Location = New System.Drawing.Point(311, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 17)
        Me.Label20.TabIndex = 190
        Me.Label20.Text = "Jurnal ID"
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnNew.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNew.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.Black
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Location = New System.Drawing.Point(276, 44)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(63, 25)
        Me.btnNew.TabIndex = 188
        Me.btnNew.Text = "Baru"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'txtTab_WajibIDR
        '
        Me.txtTab_WajibIDR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTab_WajibIDR.Location = New System.Drawing.Point(334, 356)
        Me.txtTab_WajibIDR.Name = "txtTab_WajibIDR"
        Me.txtTab_WajibIDR.Size = New System.Drawing.Size(121, 25)
        Me.txtTab_WajibIDR.TabIndex = 187
        Me.txtTab_WajibIDR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(157, 359)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(171, 17)
        Me.Label15.TabIndex = 186
        Me.Label15.Text = "% X Jumlah Pinjaman = IDR."
        '
        'txtAdmIDR
        '
        Me.txtAdmIDR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAdmIDR.Location = New System.Drawing.Point(334, 260)
        Me.txtAdmIDR.Name = "txtAdmIDR"
        Me.txtAdmIDR.Size = New System.Drawing.Size(121, 25)
        Me.txtAdmIDR.TabIndex = 185
        Me.txtAdmIDR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(157, 263)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 17)
        Me.Label19.TabIndex = 184
        Me.Label19.Text = "% X Jumlah Pinjaman = IDR."
        '
        'txtAngsuran
        '
        Me.txtAngsuran.Enabled = False
        Me.txtAngsuran.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAngsuran.Location = New System.Drawing.Point(368, 229)
        Me.txtAngsuran.Name = "txtAngsuran"
        Me.txtAngsuran.Size = New System.Drawing.Size(162, 25)
        Me.txtAngsuran.TabIndex = 182
        Me.txtAngsuran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label18.Location = New System.Drawing.Point(299, 232)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 17)
        Me.Label18.TabIndex = 183
        Me.Label18.Text = "Angsuran"
        '
        'lblJW
        '
        Me.lblJW.AutoSize = True
        Me.lblJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblJW.Location = New System.Drawing.Point(157, 171)
        Me.lblJW.Name = "lblJW"
        Me.lblJW.Size = New System.Drawing.Size(0, 17)
        Me.lblJW.TabIndex = 177
        '
        'cboJenis
        '
        Me.cboJenis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboJenis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJenis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJenis.FormattingEnabled = True
        Me.cboJenis.Location = New System.Drawing.Point(113, 106)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(121, 25)
        Me.cboJenis.TabIndex = 176
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(365, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 17)
        Me.Label11.TabIndex = 175
        Me.Label11.Text = "% Per Bulan"
        '
        'txtNama
        '
        Me.txtNama.Enabled = False
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(113, 75)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(355, 25)
        Me.txtNama.TabIndex = 173
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(6, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 17)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "Nama Nasabah"
        '
        'txtJaminan
        '
        Me.txtJaminan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJaminan.Location = New System.Drawing.Point(113, 388)
        Me.txtJaminan.Name = "txtJaminan"
        Me.txtJaminan.Size = New System.Drawing.Size(342, 25)
        Me.txtJaminan.TabIndex = 171
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(6, 391)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 17)
        Me.Label5.TabIndex = 172
        Me.Label5.Text = "Jaminan"
        '
        'btnCari
        '
        Me.btnCari.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCari.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCari.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCari.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari.ForeColor = System.Drawing.Color.Black
        Me.btnCari.Image = CType(resources.GetObject("btnCari.Image"), System.Drawing.Image)
        Me.btnCari.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCari.Location = New System.Drawing.Point(212, 44)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(60, 25)
        Me.btnCari.TabIndex = 170
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_ID.Location = New System.Drawing.Point(113, 44)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(93, 25)
        Me.txtNo_ID.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(6, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 17)
        Me.Label10.TabIndex = 169
        Me.Label10.Text = "ID. Nasabah"
        '
        'txtJT
        '
        Me.txtJT.Enabled = False
        Me.txtJT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJT.Location = New System.Drawing.Point(113, 199)
        Me.txtJT.Name = "txtJT"
        Me.txtJT.Size = New System.Drawing.Size(85, 25)
        Me.txtJT.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(6, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 17)
        Me.Label9.TabIndex = 167
        Me.Label9.Text = "Jatuh Tempo"
        '
        'txtJW
        '
        Me.txtJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJW.Location = New System.Drawing.Point(113, 168)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(44, 25)
        Me.txtJW.TabIndex = 7
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(6, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 17)
        Me.Label7.TabIndex = 161
        Me.Label7.Text = "Jangka Waktu"
        '
        'txtTab_Wajib
        '
        Me.txtTab_Wajib.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTab_Wajib.Location = New System.Drawing.Point(113, 356)
        Me.txtTab_Wajib.Name = "txtTab_Wajib"
        Me.txtTab_Wajib.Size = New System.Drawing.Size(44, 25)
        Me.txtTab_Wajib.TabIndex = 6
        Me.txtTab_Wajib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(6, 359)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 17)
        Me.Label3.TabIndex = 159
        Me.Label3.Text = "Tabungan Wajib"
        '
        'txtAdm
        '
        Me.txtAdm.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAdm.Location = New System.Drawing.Point(113, 260)
        Me.txtAdm.Name = "txtAdm"
        Me.txtAdm.Size = New System.Drawing.Size(44, 25)
        Me.txtAdm.TabIndex = 5
        Me.txtAdm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(6, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = "Provisi/Adm"
        '
        'txtPinjaman
        '
        Me.txtPinjaman.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPinjaman.Location = New System.Drawing.Point(113, 229)
        Me.txtPinjaman.Name = "txtPinjaman"
        Me.txtPinjaman.Size = New System.Drawing.Size(157, 25)
        Me.txtPinjaman.TabIndex = 4
        Me.txtPinjaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(6, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 17)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Jml. Pinjaman"
        '
        'btnTutup
        '
        Me.btnTutup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTutup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTutup.ForeColor = System.Drawing.Color.Black
        Me.btnTutup.Image = CType(resources.GetObject("btnTutup.Image"), System.Drawing.Image)
        Me.btnTutup.Location = New System.Drawing.Point(461, 440)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 39)
        Me.btnTutup.TabIndex = 16
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(461, 260)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(69, 39)
        Me.btnSimpan.TabIndex = 13
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnBatal
        '
        Me.btnBatal.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBatal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBatal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBatal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatal.ForeColor = System.Drawing.Color.Black
        Me.btnBatal.Image = CType(resources.GetObject("btnBatal.Image"), System.Drawing.Image)
        Me.btnBatal.Location = New System.Drawing.Point(461, 395)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(69, 39)
        Me.btnBatal.TabIndex = 14
        Me.btnBatal.Text = "&Batal"
        Me.btnBatal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(6, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 17)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "Realisasi"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(6, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 17)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Jenis"
        '
        'txtBunga
        '
        Me.txtBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBunga.Location = New System.Drawing.Point(321, 109)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(44, 25)
        Me.txtBunga.TabIndex = 2
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(240, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 17)
        Me.Label6.TabIndex = 143
        Me.Label6.Text = "Suku Bunga"
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek.Location = New System.Drawing.Point(113, 13)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(93, 25)
        Me.txtNo_Rek.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 17)
        Me.Label13.TabIndex = 141
        Me.Label13.Text = "No. Rekening"
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailNasabahKartuKreditToolStripMenuItem, Me.BuktiKasKeluarToolStripMenuItem, Me.BuktiKasMasukToolStripMenuItem, Me.RincianPenerimaanToolStripMenuItem, Me.IlustrasiPembayaranToolStripMenuItem, Me.SuratPerjanjianPinjamanToolStripMenuItem, Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem, Me.SuratPengakuanHutangToolStripMenuItem, Me.SuratKuasaMenjualToolStripMenuItem, Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem, Me.SuratJaminanKuasaToolStripMenuItem, Me.SyaratSyaratFEOToolStripMenuItem, Me.BuktiPenyerahanBarangJaminanToolStripMenuItem, Me.SuratLainLainToolStripMenuItem})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(270, 312)
        '
        'DetailNasabahKartuKreditToolStripMenuItem
        '
        Me.DetailNasabahKartuKreditToolStripMenuItem.Image = CType(resources.GetObject("DetailNasabahKartuKreditToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DetailNasabahKartuKreditToolStripMenuItem.Name = "DetailNasabahKartuKreditToolStripMenuItem"
        Me.DetailNasabahKartuKreditToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.DetailNasabahKartuKreditToolStripMenuItem.Text = "Detail Nasabah (Kartu Kredit)"
        '
        'BuktiKasKeluarToolStripMenuItem
        '
        Me.BuktiKasKeluarToolStripMenuItem.Image = CType(resources.GetObject("BuktiKasKeluarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuktiKasKeluarToolStripMenuItem.Name = "BuktiKasKeluarToolStripMenuItem"
        Me.BuktiKasKeluarToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BuktiKasKeluarToolStripMenuItem.Text = "Bukti Kas Keluar"
        '
        'BuktiKasMasukToolStripMenuItem
        '
        Me.BuktiKasMasukToolStripMenuItem.Image = CType(resources.GetObject("BuktiKasMasukToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuktiKasMasukToolStripMenuItem.Name = "BuktiKasMasukToolStripMenuItem"
        Me.BuktiKasMasukToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BuktiKasMasukToolStripMenuItem.Text = "Bukti Kas Masuk"
        '
        'RincianPenerimaanToolStripMenuItem
        '
        Me.RincianPenerimaanToolStripMenuItem.Image = CType(resources.GetObject("RincianPenerimaanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RincianPenerimaanToolStripMenuItem.Name = "RincianPenerimaanToolStripMenuItem"
        Me.RincianPenerimaanToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.RincianPenerimaanToolStripMenuItem.Text = "Rincian Penerimaan"
        '
        'IlustrasiPembayaranToolStripMenuItem
        '
        Me.IlustrasiPembayaranToolStripMenuItem.Image = CType(resources.GetObject("IlustrasiPembayaranToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IlustrasiPembayaranToolStripMenuItem.Name = "IlustrasiPembayaranToolStripMenuItem"
        Me.IlustrasiPembayaranToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.IlustrasiPembayaranToolStripMenuItem.Text = "Ilustrasi Pembayaran"
        '
        'SuratPerjanjianPinjamanToolStripMenuItem
        '
        Me.SuratPerjanjianPinjamanToolStripMenuItem.Name = "SuratPerjanjianPinjamanToolStripMenuItem"
        Me.SuratPerjanjianPinjamanToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratPerjanjianPinjamanToolStripMenuItem.Text = "Surat Perjanjian Pinjaman"
        '
        'SuratPerjanjianPenyerahanJaminanToolStripMenuItem
        '
        Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem.Name = "SuratPerjanjianPenyerahanJaminanToolStripMenuItem"
        Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem.Text = "Surat Perjanjian Penyerahan Jaminan"
        '
        'SuratPengakuanHutangToolStripMenuItem
        '
        Me.SuratPengakuanHutangToolStripMenuItem.Name = "SuratPengakuanHutangToolStripMenuItem"
        Me.SuratPengakuanHutangToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratPengakuanHutangToolStripMenuItem.Text = "Surat Pengakuan Hutang"
        '
        'SuratKuasaMenjualToolStripMenuItem
        '
        Me.SuratKuasaMenjualToolStripMenuItem.Name = "SuratKuasaMenjualToolStripMenuItem"
        Me.SuratKuasaMenjualToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratKuasaMenjualToolStripMenuItem.Text = "Surat Kuasa Menjual"
        '
        'SuratPersetujuanDanKuasaMenjualToolStripMenuItem
        '
        Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem.Name = "SuratPersetujuanDanKuasaMenjualToolStripMenuItem"
        Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem.Text = "Surat Persetujuan dan Kuasa Menjual"
        '
        'SuratJaminanKuasaToolStripMenuItem
        '
        Me.SuratJaminanKuasaToolStripMenuItem.Name = "SuratJaminanKuasaToolStripMenuItem"
        Me.SuratJaminanKuasaToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratJaminanKuasaToolStripMenuItem.Text = "Surat Jaminan / Kuasa"
        '
        'SyaratSyaratFEOToolStripMenuItem
        '
        Me.SyaratSyaratFEOToolStripMenuItem.Name = "SyaratSyaratFEOToolStripMenuItem"
        Me.SyaratSyaratFEOToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SyaratSyaratFEOToolStripMenuItem.Text = "Syarat-Syarat F.E.O"
        '
        'BuktiPenyerahanBarangJaminanToolStripMenuItem
        '
        Me.BuktiPenyerahanBarangJaminanToolStripMenuItem.Name = "BuktiPenyerahanBarangJaminanToolStripMenuItem"
        Me.BuktiPenyerahanBarangJaminanToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BuktiPenyerahanBarangJaminanToolStripMenuItem.Text = "Bukti Penyerahan Barang Jaminan"
        '
        'SuratLainLainToolStripMenuItem
        '
        Me.SuratLainLainToolStripMenuItem.Name = "SuratLainLainToolStripMenuItem"
        Me.SuratLainLainToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SuratLainLainToolStripMenuItem.Text = "Surat lain-Lain"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(9, 597)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(400, 51)
        Me.Label17.TabIndex = 230
        Me.Label17.Text = "Data Lama dicentang apabila Rekening bersangkutan sudah terdaftar " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sebelum software ini digunakan " &
    "sehingga Saldo Awal pada rekening" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bersangkutan tidak dijurnal secara otomatis."
        Me.Label17.Visible = False
        '
        'ContextLayout
        '
        Me.ContextLayout.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextLayout.Name = "ContextMenu"
        Me.ContextLayout.Size = New System.Drawing.Size(180, 70)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem2.Text = "Bukti Kas Keluar"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem3.Text = "Bukti Kas Masuk"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem4.Text = "Rincian Penerimaan"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(6, 587)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 17)
        Me.Label28.TabIndex = 311
        Me.Label28.Text = "Kas ID"
        '
        'cboAkun
        '
        Me.cboAkun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAkun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAkun.FormattingEnabled = True
        Me.cboAkun.Location = New System.Drawing.Point(113, 584)
        Me.cboAkun.Name = "cboAkun"
        Me.cboAkun.Size = New System.Drawing.Size(157, 25)
        Me.cboAkun.TabIndex = 310
        '
        'PB_Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(560, 653)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.Label17)
        Me.Name = "PB_Nasabah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nasabah Kredit Bulanan"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ContextMenu.ResumeLayout(False)
        Me.ContextLayout.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtJT As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTab_Wajib As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAdm As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPinjaman As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents txtJaminan As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboJenis As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblJW As System.Windows.Forms.Label
    Friend WithEvents txtAngsuran As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAdmIDR As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTab_WajibIDR As System.Windows.Forms.TextBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtJurnal_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtRealisasi As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnNewRek As System.Windows.Forms.Button
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailNasabahKartuKreditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuktiKasKeluarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents IlustrasiPembayaranToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuktiKasMasukToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtMaterai As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Chk_Lama As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnCariTBS As System.Windows.Forms.Button
    Friend WithEvents txtTBS_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents RincianPenerimaanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
