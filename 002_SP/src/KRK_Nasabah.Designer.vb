<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KRK_Nasabah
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KRK_Nasabah))
        Me.Chk_Lama = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtTanggalBuka = New System.Windows.Forms.DateTimePicker()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.txtNo_ID = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLimit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBunga = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNo_Rek = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtJT = New System.Windows.Forms.DateTimePicker()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.txtSaldo_Awal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BuktiKasMasukToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPerjanjianPinjamanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPengakuanHutangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratKuasaMenjualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratJaminanKuasaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyaratSyaratFEOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuktiPenyerahanBarangJaminanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuratLainLainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBunga_Giro = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPK = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMaterai = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAdmIDR = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtJaminan = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAdm = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkAktif = New System.Windows.Forms.CheckBox()
        Me.txtJurnal_ID = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtAsuransi = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtNotaris = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnCariAdm = New System.Windows.Forms.Button()
        Me.btnNewRek = New System.Windows.Forms.Button()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.ContextLayout = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSektor = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ContextMenu.SuspendLayout()
        Me.ContextLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'Chk_Lama
        '
        Me.Chk_Lama.AutoSize = True
        Me.Chk_Lama.Location = New System.Drawing.Point(376, 43)
        Me.Chk_Lama.Name = "Chk_Lama"
        Me.Chk_Lama.Size = New System.Drawing.Size(78, 17)
        Me.Chk_Lama.TabIndex = 246
        Me.Chk_Lama.Text = "Data Lama"
        Me.Chk_Lama.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(413, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 17)
        Me.Label7.TabIndex = 245
        Me.Label7.Text = "Bulan"
        '
        'txtJW
        '
        Me.txtJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJW.Location = New System.Drawing.Point(359, 170)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(44, 25)
        Me.txtJW.TabIndex = 243
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(242, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = "Jangka Waktu"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(11, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 17)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "Tanggal Buka"
        '
        'dtTanggalBuka
        '
        Me.dtTanggalBuka.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTanggalBuka.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTanggalBuka.Location = New System.Drawing.Point(128, 167)
        Me.dtTanggalBuka.Name = "dtTanggalBuka"
        Me.dtTanggalBuka.Size = New System.Drawing.Size(108, 25)
        Me.dtTanggalBuka.TabIndex = 241
        Me.dtTanggalBuka.Value = New Date(2012, 1, 27, 0, 0, 0, 0)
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
        Me.btnNew.Location = New System.Drawing.Point(291, 43)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(63, 25)
        Me.btnNew.TabIndex = 238
        Me.btnNew.Text = "Baru"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(171, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(184, 17)
        Me.Label11.TabIndex = 237
        Me.Label11.Text = "% Per Bulan /30 X Jumlah Hari"
        '
        'txtNama
        '
        Me.txtNama.Enabled = False
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(128, 74)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(341, 25)
        Me.txtNama.TabIndex = 235
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(11, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 17)
        Me.Label8.TabIndex = 236
        Me.Label8.Text = "Nama Nasabah"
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
        Me.btnCari.Location = New System.Drawing.Point(227, 43)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(60, 25)
        Me.btnCari.TabIndex = 234
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_ID.Location = New System.Drawing.Point(128, 43)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(93, 25)
        Me.txtNo_ID.TabIndex = 227
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(11, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 17)
        Me.Label10.TabIndex = 233
        Me.Label10.Text = "ID. Nasabah"
        '
        'txtLimit
        '
        Me.txtLimit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtLimit.Location = New System.Drawing.Point(127, 226)
        Me.txtLimit.Name = "txtLimit"
        Me.txtLimit.Size = New System.Drawing.Size(157, 25)
        Me.txtLimit.TabIndex = 229
        Me.txtLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(12, 234)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 232
        Me.Label1.Text = "Limit Kredit"
        '
        'txtBunga
        '
        Me.txtBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBunga.Location = New System.Drawing.Point(127, 105)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(44, 25)
        Me.txtBunga.TabIndex = 228
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(10, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 17)
        Me.Label6.TabIndex = 231
        Me.Label6.Text = "Suku Bunga"
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek.Location = New System.Drawing.Point(128, 12)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(93, 25)
        Me.txtNo_Rek.TabIndex = 226
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(11, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 17)
        Me.Label13.TabIndex = 230
        Me.Label13.Text = "No. Rekening"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(12, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 17)
        Me.Label9.TabIndex = 252
        Me.Label9.Text = "J.Tempo"
        '
        'dtJT
        '
        Me.dtJT.Enabled = False
        Me.dtJT.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtJT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtJT.Location = New System.Drawing.Point(127, 198)
        Me.dtJT.Name = "dtJT"
        Me.dtJT.Size = New System.Drawing.Size(108, 25)
        Me.dtJT.TabIndex = 251
        Me.dtJT.Value = New Date(2012, 1, 27, 0, 0, 0, 0)
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(221, 486)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(55, 39)
        Me.btnPrint.TabIndex = 256
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint.UseMnemonic = False
        Me.btnPrint.UseVisualStyleBackColor = True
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
        Me.btnTutup.Location = New System.Drawing.Point(409, 486)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(60, 39)
        Me.btnTutup.TabIndex = 255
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
        Me.btnSimpan.Enabled = False
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(155, 486)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(60, 39)
        Me.btnSimpan.TabIndex = 253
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
        Me.btnBatal.Enabled = False
        Me.btnBatal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatal.ForeColor = System.Drawing.Color.Black
        Me.btnBatal.Image = CType(resources.GetObject("btnBatal.Image"), System.Drawing.Image)
        Me.btnBatal.Location = New System.Drawing.Point(343, 486)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(60, 39)
        Me.btnBatal.TabIndex = 254
        Me.btnBatal.Text = "&Batal"
        Me.btnBatal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'txtSaldo_Awal
        '
        Me.txtSaldo_Awal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSaldo_Awal.Location = New System.Drawing.Point(127, 412)
        Me.txtSaldo_Awal.Name = "txtSaldo_Awal"
        Me.txtSaldo_Awal.Size = New System.Drawing.Size(157, 25)
        Me.txtSaldo_Awal.TabIndex = 257
        Me.txtSaldo_Awal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(14, 415)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 17)
        Me.Label12.TabIndex = 258
        Me.Label12.Text = "Saldo Awal"
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuktiKasMasukToolStripMenuItem, Me.SuratPerjanjianPinjamanToolStripMenuItem, Me.SuratPerjanjianPenyerahanJaminanToolStripMenuItem, Me.SuratPengakuanHutangToolStripMenuItem, Me.SuratKuasaMenjualToolStripMenuItem, Me.SuratPersetujuanDanKuasaMenjualToolStripMenuItem, Me.SuratJaminanKuasaToolStripMenuItem, Me.SyaratSyaratFEOToolStripMenuItem, Me.BuktiPenyerahanBarangJaminanToolStripMenuItem, Me.SuratLainLainToolStripMenuItem})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(270, 224)
        '
        'BuktiKasMasukToolStripMenuItem
        '
        Me.BuktiKasMasukToolStripMenuItem.Image = CType(resources.GetObject("BuktiKasMasukToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BuktiKasMasukToolStripMenuItem.Name = "BuktiKasMasukToolStripMenuItem"
        Me.BuktiKasMasukToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BuktiKasMasukToolStripMenuItem.Text = "Bukti Kas Masuk"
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(171, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 17)
        Me.Label2.TabIndex = 269
        Me.Label2.Text = "% Per Bulan"
        '
        'txtBunga_Giro
        '
        Me.txtBunga_Giro.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBunga_Giro.Location = New System.Drawing.Point(127, 136)
        Me.txtBunga_Giro.Name = "txtBunga_Giro"
        Me.txtBunga_Giro.Size = New System.Drawing.Size(44, 25)
        Me.txtBunga_Giro.TabIndex = 267
        Me.txtBunga_Giro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label17.Location = New System.Drawing.Point(10, 139)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 17)
        Me.Label17.TabIndex = 268
        Me.Label17.Text = "Bunga Giro"
        '
        'txtPK
        '
        Me.txtPK.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPK.Location = New System.Drawing.Point(128, 381)
        Me.txtPK.Name = "txtPK"
        Me.txtPK.Size = New System.Drawing.Size(156, 25)
        Me.txtPK.TabIndex = 286
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label22.Location = New System.Drawing.Point(12, 386)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 25)
        Me.Label22.TabIndex = 285
        Me.Label22.Text = "No. Perjanjian"
        '
        'txtMaterai
        '
        Me.txtMaterai.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMaterai.Location = New System.Drawing.Point(127, 288)
        Me.txtMaterai.Name = "txtMaterai"
        Me.txtMaterai.Size = New System.Drawing.Size(157, 25)
        Me.txtMaterai.TabIndex = 280
        Me.txtMaterai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(12, 291)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 17)
        Me.Label16.TabIndex = 281
        Me.Label16.Text = "Materai"
        '
        'txtAdmIDR
        '
        Me.txtAdmIDR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAdmIDR.Location = New System.Drawing.Point(348, 262)
        Me.txtAdmIDR.Name = "txtAdmIDR"
        Me.txtAdmIDR.Size = New System.Drawing.Size(121, 25)
        Me.txtAdmIDR.TabIndex = 277
        Me.txtAdmIDR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(171, 260)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 17)
        Me.Label19.TabIndex = 276
        Me.Label19.Text = "% X Jumlah Pinjaman = IDR."
        '
        'txtJaminan
        '
        Me.txtJaminan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJaminan.Location = New System.Drawing.Point(127, 350)
        Me.txtJaminan.Name = "txtJaminan"
        Me.txtJaminan.Size = New System.Drawing.Size(342, 25)
        Me.txtJaminan.TabIndex = 274
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(11, 353)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 275
        Me.Label3.Text = "Jaminan"
        '
        'txtAdm
        '
        Me.txtAdm.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAdm.Location = New System.Drawing.Point(127, 257)
        Me.txtAdm.Name = "txtAdm"
        Me.txtAdm.Size = New System.Drawing.Size(44, 25)
        Me.txtAdm.TabIndex = 270
        Me.txtAdm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label18.Location = New System.Drawing.Point(10, 260)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 17)
        Me.Label18.TabIndex = 272
        Me.Label18.Text = "Provisi / Adm"
        '
        'chkAktif
        '
        Me.chkAktif.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAktif.Location = New System.Drawing.Point(12, 443)
        Me.chkAktif.Name = "chkAktif"
        Me.chkAktif.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAktif.Size = New System.Drawing.Size(128, 22)
        Me.chkAktif.TabIndex = 287
        Me.chkAktif.Text = "Status Aktif"
        Me.chkAktif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAktif.UseVisualStyleBackColor = True
        '
        'txtJurnal_ID
        '
        Me.txtJurnal_ID.Enabled = False
        Me.txtJurnal_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJurnal_ID.Location = New System.Drawing.Point(376, 12)
        Me.txtJurnal_ID.Name = "txtJurnal_ID"
        Me.txtJurnal_ID.Size = New System.Drawing.Size(93, 25)
        Me.txtJurnal_ID.TabIndex = 288
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label20.Location = New System.Drawing.Point(312, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 17)
        Me.Label20.TabIndex = 289
        Me.Label20.Text = "Jurnal ID"
        '
        'txtAsuransi
        '
        Me.txtAsuransi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAsuransi.Location = New System.Drawing.Point(347, 319)
        Me.txtAsuransi.Name = "txtAsuransi"
        Me.txtAsuransi.Size = New System.Drawing.Size(122, 25)
        Me.txtAsuransi.TabIndex = 292
        Me.txtAsuransi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label27.Location = New System.Drawing.Point(279, 322)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 293
        Me.Label27.Text = "Asuransi"
        '
        'txtNotaris
        '
        Me.txtNotaris.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNotaris.Location = New System.Drawing.Point(127, 319)
        Me.txtNotaris.Name = "txtNotaris"
        Me.txtNotaris.Size = New System.Drawing.Size(108, 25)
        Me.txtNotaris.TabIndex = 290
        Me.txtNotaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label25.Location = New System.Drawing.Point(12, 322)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 17)
        Me.Label25.TabIndex = 291
        Me.Label25.Text = "Notaris"
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(299, 201)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(183, 51)
        Me.CR.TabIndex = 294
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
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
        Me.btnCariAdm.Location = New System.Drawing.Point(290, 381)
        Me.btnCariAdm.Name = "btnCariAdm"
        Me.btnCariAdm.Size = New System.Drawing.Size(60, 25)
        Me.btnCariAdm.TabIndex = 295
        Me.btnCariAdm.Text = "Cari"
        Me.btnCariAdm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCariAdm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCariAdm.UseVisualStyleBackColor = True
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
        Me.btnNewRek.Location = New System.Drawing.Point(227, 12)
        Me.btnNewRek.Name = "btnNewRek"
        Me.btnNewRek.Size = New System.Drawing.Size(63, 25)
        Me.btnNewRek.TabIndex = 296
        Me.btnNewRek.Text = "Baru"
        Me.btnNewRek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewRek.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNewRek.UseVisualStyleBackColor = True
        '
        'btnLayout
        '
        Me.btnLayout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLayout.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayout.ForeColor = System.Drawing.Color.Black
        Me.btnLayout.Image = CType(resources.GetObject("btnLayout.Image"), System.Drawing.Image)
        Me.btnLayout.Location = New System.Drawing.Point(282, 486)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(55, 39)
        Me.btnLayout.TabIndex = 297
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLayout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLayout.UseMnemonic = False
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'ContextLayout
        '
        Me.ContextLayout.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextLayout.Name = "ContextMenu"
        Me.ContextLayout.Size = New System.Drawing.Size(161, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem1.Text = "Bukti Kas Masuk"
        '
        'cboSektor
        '
        Me.cboSektor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSektor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSektor.FormattingEnabled = True
        Me.cboSektor.Location = New System.Drawing.Point(282, 443)
        Me.cboSektor.Name = "cboSektor"
        Me.cboSektor.Size = New System.Drawing.Size(157, 25)
        Me.cboSektor.TabIndex = 299
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label24.Location = New System.Drawing.Point(175, 446)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 17)
        Me.Label24.TabIndex = 298
        Me.Label24.Text = "Sektor Kredit"
        '
        'KRK_Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(494, 537)
        Me.Controls.Add(Me.cboSektor)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.btnNewRek)
        Me.Controls.Add(Me.btnCariAdm)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.txtAsuransi)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtNotaris)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtJurnal_ID)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBunga_Giro)
        Me.Controls.Add(Me.chkAktif)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtPK)
        Me.Controls.Add(Me.txtMaterai)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAdmIDR)
        Me.Controls.Add(Me.txtJaminan)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtAdm)
        Me.Controls.Add(Me.txtSaldo_Awal)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Chk_Lama)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.txtJW)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtTanggalBuka)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.dtJT)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtNo_ID)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtBunga)
        Me.Controls.Add(Me.txtNo_Rek)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLimit)
        Me.Name = "KRK_Nasabah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nasabah Kredit Rekening Koran"
        Me.ContextMenu.ResumeLayout(False)
        Me.ContextLayout.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Chk_Lama As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtTanggalBuka As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtJT As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents txtSaldo_Awal As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBunga_Giro As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPK As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtMaterai As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAdmIDR As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtJaminan As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAdm As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkAktif As System.Windows.Forms.CheckBox
    Friend WithEvents txtJurnal_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAsuransi As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtNotaris As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BuktiKasMasukToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnCariAdm As System.Windows.Forms.Button
    Friend WithEvents SuratPerjanjianPinjamanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratPerjanjianPenyerahanJaminanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNewRek As System.Windows.Forms.Button
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents ContextLayout As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratPengakuanHutangToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratKuasaMenjualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratPersetujuanDanKuasaMenjualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratJaminanKuasaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyaratSyaratFEOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuktiPenyerahanBarangJaminanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuratLainLainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSektor As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
