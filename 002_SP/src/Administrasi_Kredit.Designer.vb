<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Administrasi_Kredit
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNo_Reg = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNo_ID = New System.Windows.Forms.TextBox()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPinjaman = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBunga = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAdm = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMaterai = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTab_Wajib = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtNotaris = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAsuransi = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtRealisasi = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboSektor = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboAlokasi = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtJaminan = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.btnPilih = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.txtCari = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.mnuPrint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDataNasabah = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPermohonan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerjanjian = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPerjanjianJaminan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPengakuanHutang = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKuasaMenjual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPersetujuan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJaminanKuasa = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFEO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSerahTerima = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLain = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No. Registrasi"
        '
        'txtNo_Reg
        '
        Me.txtNo_Reg.Location = New System.Drawing.Point(130, 12)
        Me.txtNo_Reg.Name = "txtNo_Reg"
        Me.txtNo_Reg.Size = New System.Drawing.Size(100, 20)
        Me.txtNo_Reg.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tanggal"
        '
        'dtTanggal
        '
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTanggal.CustomFormat = "dd/MM/yyyy"
        Me.dtTanggal.Location = New System.Drawing.Point(130, 38)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(100, 20)
        Me.dtTanggal.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ID Nasabah"
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Location = New System.Drawing.Point(130, 64)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(100, 20)
        Me.txtNo_ID.TabIndex = 5
        '
        'txtNama
        '
        Me.txtNama.ReadOnly = True
        Me.txtNama.Location = New System.Drawing.Point(236, 64)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(240, 20)
        Me.txtNama.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Plafon"
        '
        'txtPinjaman
        '
        Me.txtPinjaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPinjaman.Location = New System.Drawing.Point(130, 90)
        Me.txtPinjaman.Name = "txtPinjaman"
        Me.txtPinjaman.Size = New System.Drawing.Size(120, 20)
        Me.txtPinjaman.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Suku Bunga (%)"
        '
        'txtBunga
        '
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBunga.Location = New System.Drawing.Point(130, 116)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(60, 20)
        Me.txtBunga.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Jangka Waktu (Bulan)"
        '
        'txtJW
        '
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtJW.Location = New System.Drawing.Point(130, 142)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(60, 20)
        Me.txtJW.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Administrasi"
        '
        'txtAdm
        '
        Me.txtAdm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdm.Location = New System.Drawing.Point(130, 168)
        Me.txtAdm.Name = "txtAdm"
        Me.txtAdm.Size = New System.Drawing.Size(120, 20)
        Me.txtAdm.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Materai"
        '
        'txtMaterai
        '
        Me.txtMaterai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaterai.Location = New System.Drawing.Point(130, 194)
        Me.txtMaterai.Name = "txtMaterai"
        Me.txtMaterai.Size = New System.Drawing.Size(120, 20)
        Me.txtMaterai.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Tabungan Wajib"
        '
        'txtTab_Wajib
        '
        Me.txtTab_Wajib.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTab_Wajib.Location = New System.Drawing.Point(130, 220)
        Me.txtTab_Wajib.Name = "txtTab_Wajib"
        Me.txtTab_Wajib.Size = New System.Drawing.Size(120, 20)
        Me.txtTab_Wajib.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Notaris"
        '
        'txtNotaris
        '
        Me.txtNotaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNotaris.Location = New System.Drawing.Point(130, 246)
        Me.txtNotaris.Name = "txtNotaris"
        Me.txtNotaris.Size = New System.Drawing.Size(120, 20)
        Me.txtNotaris.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Asuransi"
        '
        'txtAsuransi
        '
        Me.txtAsuransi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAsuransi.Location = New System.Drawing.Point(130, 272)
        Me.txtAsuransi.Name = "txtAsuransi"
        Me.txtAsuransi.Size = New System.Drawing.Size(120, 20)
        Me.txtAsuransi.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 301)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Rencana Realisasi"
        '
        'dtRealisasi
        '
        Me.dtRealisasi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtRealisasi.CustomFormat = "dd/MM/yyyy"
        Me.dtRealisasi.Location = New System.Drawing.Point(130, 298)
        Me.dtRealisasi.Name = "dtRealisasi"
        Me.dtRealisasi.Size = New System.Drawing.Size(100, 20)
        Me.dtRealisasi.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 327)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Sektor"
        '
        'cboSektor
        '
        Me.cboSektor.FormattingEnabled = True
        Me.cboSektor.Location = New System.Drawing.Point(130, 324)
        Me.cboSektor.Name = "cboSektor"
        Me.cboSektor.Size = New System.Drawing.Size(200, 20)
        Me.cboSektor.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 353)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Alokasi"
        '
        'cboAlokasi
        '
        Me.cboAlokasi.FormattingEnabled = True
        Me.cboAlokasi.Location = New System.Drawing.Point(130, 350)
        Me.cboAlokasi.Name = "cboAlokasi"
        Me.cboAlokasi.Size = New System.Drawing.Size(200, 20)
        Me.cboAlokasi.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 379)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Jaminan"
        '
        'txtJaminan
        '
        Me.txtJaminan.Location = New System.Drawing.Point(130, 376)
        Me.txtJaminan.Name = "txtJaminan"
        Me.txtJaminan.Size = New System.Drawing.Size(360, 20)
        Me.txtJaminan.TabIndex = 30
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(12, 402)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 31
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnBatal
        '
        Me.btnBatal.Location = New System.Drawing.Point(93, 402)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(75, 23)
        Me.btnBatal.TabIndex = 32
        Me.btnBatal.Text = "Batal"
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnPilih
        '
        Me.btnPilih.Location = New System.Drawing.Point(174, 402)
        Me.btnPilih.Name = "btnPilih"
        Me.btnPilih.Size = New System.Drawing.Size(75, 23)
        Me.btnPilih.TabIndex = 33
        Me.btnPilih.Text = "Pilih"
        Me.btnPilih.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(255, 402)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 34
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Location = New System.Drawing.Point(336, 402)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 23)
        Me.btnTutup.TabIndex = 35
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'txtCari
        '
        Me.txtCari.Location = New System.Drawing.Point(12, 434)
        Me.txtCari.Name = "txtCari"
        Me.txtCari.Size = New System.Drawing.Size(200, 20)
        Me.txtCari.TabIndex = 36
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(218, 433)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 23)
        Me.btnRefresh.TabIndex = 37
        Me.btnRefresh.Text = "Cari"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.ReadOnly = True
        Me.DG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG.Location = New System.Drawing.Point(12, 462)
        Me.DG.Name = "DG"
        Me.DG.Size = New System.Drawing.Size(736, 200)
        Me.DG.TabIndex = 38
        '
        'mnuPrint
        '
        Me.mnuPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDataNasabah, Me.mnuPermohonan, Me.mnuPerjanjian, Me.mnuPerjanjianJaminan, Me.mnuPengakuanHutang, Me.mnuKuasaMenjual, Me.mnuPersetujuan, Me.mnuJaminanKuasa, Me.mnuFEO, Me.mnuSerahTerima, Me.mnuLain})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(201, 246)
        '
        'mnuDataNasabah
        '
        Me.mnuDataNasabah.Name = "mnuDataNasabah"
        Me.mnuDataNasabah.Size = New System.Drawing.Size(200, 22)
        Me.mnuDataNasabah.Text = "Data Nasabah"
        '
        'mnuPermohonan
        '
        Me.mnuPermohonan.Name = "mnuPermohonan"
        Me.mnuPermohonan.Size = New System.Drawing.Size(200, 22)
        Me.mnuPermohonan.Text = "Permohonan Kredit"
        '
        'mnuPerjanjian
        '
        Me.mnuPerjanjian.Name = "mnuPerjanjian"
        Me.mnuPerjanjian.Size = New System.Drawing.Size(200, 22)
        Me.mnuPerjanjian.Text = "Perjanjian Kredit"
        '
        'mnuPerjanjianJaminan
        '
        Me.mnuPerjanjianJaminan.Name = "mnuPerjanjianJaminan"
        Me.mnuPerjanjianJaminan.Size = New System.Drawing.Size(200, 22)
        Me.mnuPerjanjianJaminan.Text = "Perjanjian Jaminan"
        '
        'mnuPengakuanHutang
        '
        Me.mnuPengakuanHutang.Name = "mnuPengakuanHutang"
        Me.mnuPengakuanHutang.Size = New System.Drawing.Size(200, 22)
        Me.mnuPengakuanHutang.Text = "Pengakuan Hutang"
        '
        'mnuKuasaMenjual
        '
        Me.mnuKuasaMenjual.Name = "mnuKuasaMenjual"
        Me.mnuKuasaMenjual.Size = New System.Drawing.Size(200, 22)
        Me.mnuKuasaMenjual.Text = "Kuasa Menjual"
        '
        'mnuPersetujuan
        '
        Me.mnuPersetujuan.Name = "mnuPersetujuan"
        Me.mnuPersetujuan.Size = New System.Drawing.Size(200, 22)
        Me.mnuPersetujuan.Text = "Surat Persetujuan dan Kuasa Menjual"
        '
        'mnuJaminanKuasa
        '
        Me.mnuJaminanKuasa.Name = "mnuJaminanKuasa"
        Me.mnuJaminanKuasa.Size = New System.Drawing.Size(200, 22)
        Me.mnuJaminanKuasa.Text = "Surat Jaminan / Kuasa"
        '
        'mnuFEO
        '
        Me.mnuFEO.Name = "mnuFEO"
        Me.mnuFEO.Size = New System.Drawing.Size(200, 22)
        Me.mnuFEO.Text = "FEO"
        '
        'mnuSerahTerima
        '
        Me.mnuSerahTerima.Name = "mnuSerahTerima"
        Me.mnuSerahTerima.Size = New System.Drawing.Size(200, 22)
        Me.mnuSerahTerima.Text = "Bukti Serah Terima Jaminan"
        '
        'mnuLain
        '
        Me.mnuLain.Name = "mnuLain"
        Me.mnuLain.Size = New System.Drawing.Size(200, 22)
        Me.mnuLain.Text = "Lain-Lain"
        '
        'Administrasi_Kredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 678)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.txtCari)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnPilih)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.txtJaminan)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboAlokasi)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cboSektor)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dtRealisasi)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtAsuransi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtNotaris)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTab_Wajib)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMaterai)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAdm)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtJW)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtBunga)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPinjaman)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.txtNo_ID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNo_Reg)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Administrasi_Kredit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrasi Kredit"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuPrint.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Reg As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPinjaman As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAdm As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMaterai As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTab_Wajib As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtNotaris As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAsuransi As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtRealisasi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboSektor As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboAlokasi As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtJaminan As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents btnPilih As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents txtCari As System.Windows.Forms.TextBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents mnuPrint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDataNasabah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPermohonan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPerjanjian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPerjanjianJaminan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPengakuanHutang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKuasaMenjual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPersetujuan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJaminanKuasa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFEO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSerahTerima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLain As System.Windows.Forms.ToolStripMenuItem
End Class
