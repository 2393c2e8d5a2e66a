Partial Class PB_Angsuran
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PB_Angsuran))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtNo_Trx = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblTagihan = New System.Windows.Forms.LinkLabel()
        Me.lblMinimum = New System.Windows.Forms.LinkLabel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboAkun = New System.Windows.Forms.ComboBox()
        Me.dtLastPay = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtMinimum2 = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.txtMinimum = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtJurnal_ID = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtKeterlambatan = New System.Windows.Forms.TextBox()
        Me.txtTgl_Angsuran2 = New System.Windows.Forms.TextBox()
        Me.txtJumlah = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTgl_Angsuran = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNo_Angsuran = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNo_Rek = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboCaraBayar = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtKeterangan = New System.Windows.Forms.TextBox()
        Me.txtSisa2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtDenda = New System.Windows.Forms.TextBox()
        Me.lblDenda = New System.Windows.Forms.Label()
        Me.txtBunga = New System.Windows.Forms.TextBox()
        Me.lblBunga = New System.Windows.Forms.Label()
        Me.lblPokok = New System.Windows.Forms.Label()
        Me.txtPokok = New System.Windows.Forms.TextBox()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.lblPelunasan = New System.Windows.Forms.LinkLabel()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtBunga_Denda = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTBS_Rek = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSisa = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtJenis = New System.Windows.Forms.TextBox()
        Me.txtRealisasi = New System.Windows.Forms.DateTimePicker()
        Me.txtAngsuran = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblJW = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtJT = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPinjaman = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSuku_Bunga = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtNo_Rek2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnPrintReport = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.btnLayout = New System.Windows.Forms.Button()
        Me.txtBunga1 = New System.Windows.Forms.TextBox()
        Me.txtAngsuran1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNo_Trx
        '
        Me.txtNo_Trx.Enabled = False
        Me.txtNo_Trx.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Trx.Location = New System.Drawing.Point(122, 13)
        Me.txtNo_Trx.Name = "txtNo_Trx"
        Me.txtNo_Trx.Size = New System.Drawing.Size(104, 25)
        Me.txtNo_Trx.TabIndex = 142
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 17)
        Me.Label13.TabIndex = 143
        Me.Label13.Text = "No. Transaksi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTagihan)
        Me.GroupBox1.Controls.Add(Me.lblMinimum)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.cboAkun)
        Me.GroupBox1.Controls.Add(Me.dtLastPay)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtMinimum2)
        Me.GroupBox1.Controls.Add(Me.btnCari)
        Me.GroupBox1.Controls.Add(Me.txtMinimum)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtJurnal_ID)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtKeterlambatan)
        Me.GroupBox1.Controls.Add(Me.txtTgl_Angsuran2)
        Me.GroupBox1.Controls.Add(Me.txtJumlah)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTgl_Angsuran)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNo_Angsuran)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dtTanggal)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtNo_Rek)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtNo_Trx)
        Me.GroupBox1.Location = New System.Drawing.Point(3, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(483, 238)
        Me.GroupBox1.TabIndex = 144
        Me.GroupBox1.TabStop = False
        '
        'lblTagihan
        '
        Me.lblTagihan.AutoSize = True
        Me.lblTagihan.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTagihan.Location = New System.Drawing.Point(258, 171)
        Me.lblTagihan.Name = "lblTagihan"
        Me.lblTagihan.Size = New System.Drawing.Size(64, 20)
        Me.lblTagihan.TabIndex = 302
        Me.lblTagihan.TabStop = True
        Me.lblTagihan.Text = "Tagihan"
        '
        'lblMinimum
        '
        Me.lblMinimum.AutoSize = True
        Me.lblMinimum.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblMinimum.Location = New System.Drawing.Point(258, 205)
        Me.lblMinimum.Name = "lblMinimum"
        Me.lblMinimum.Size = New System.Drawing.Size(77, 20)
        Me.lblMinimum.TabIndex = 301
        Me.lblMinimum.TabStop = True
        Me.lblMinimum.Text = "Minimum"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(9, 207)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(62, 17)
        Me.Label27.TabIndex = 283
        Me.Label27.Text = "Bayar Via"
        '
        'cboAkun
        '
        Me.cboAkun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAkun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAkun.FormattingEnabled = True
        Me.cboAkun.Location = New System.Drawing.Point(122, 204)
        Me.cboAkun.Name = "cboAkun"
        Me.cboAkun.Size = New System.Drawing.Size(130, 25)
        Me.cboAkun.TabIndex = 282
        '
        'dtLastPay
        '
        Me.dtLastPay.Enabled = False
        Me.dtLastPay.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtLastPay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtLastPay.Location = New System.Drawing.Point(342, 106)
        Me.dtLastPay.Name = "dtLastPay"
        Me.dtLastPay.Size = New System.Drawing.Size(104, 25)
        Me.dtLastPay.TabIndex = 215
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label24.Location = New System.Drawing.Point(205, 109)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(130, 17)
        Me.Label24.TabIndex = 214
        Me.Label24.Text = "Pembayaran Terakhir"
        '
        'txtMinimum2
        '
        Me.txtMinimum2.Enabled = False
        Me.txtMinimum2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinimum2.Location = New System.Drawing.Point(342, 168)
        Me.txtMinimum2.Name = "txtMinimum2"
        Me.txtMinimum2.Size = New System.Drawing.Size(129, 26)
        Me.txtMinimum2.TabIndex = 213
        Me.txtMinimum2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.btnCari.Location = New System.Drawing.Point(232, 75)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(60, 25)
        Me.btnCari.TabIndex = 209
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'txtMinimum
        '
        Me.txtMinimum.Enabled = False
        Me.txtMinimum.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinimum.Location = New System.Drawing.Point(342, 202)
        Me.txtMinimum.Name = "txtMinimum"
        Me.txtMinimum.Size = New System.Drawing.Size(129, 26)
        Me.txtMinimum.TabIndex = 208
        Me.txtMinimum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(302, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 17)
        Me.Label9.TabIndex = 206
        Me.Label9.Text = "Jurnal_ID"
        '
        'txtJurnal_ID
        '
        Me.txtJurnal_ID.Enabled = False
        Me.txtJurnal_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJurnal_ID.Location = New System.Drawing.Point(367, 13)
        Me.txtJurnal_ID.Name = "txtJurnal_ID"
        Me.txtJurnal_ID.Size = New System.Drawing.Size(104, 25)
        Me.txtJurnal_ID.TabIndex = 205
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(396, 140)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 17)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "Hari"
        '
        'txtKeterlambatan
        '
        Me.txtKeterlambatan.Enabled = False
        Me.txtKeterlambatan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKeterlambatan.Location = New System.Drawing.Point(342, 137)
        Me.txtKeterlambatan.Name = "txtKeterlambatan"
        Me.txtKeterlambatan.Size = New System.Drawing.Size(48, 25)
        Me.txtKeterlambatan.TabIndex = 202
        Me.txtKeterlambatan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTgl_Angsuran2
        '
        Me.txtTgl_Angsuran2.Enabled = False
        Me.txtTgl_Angsuran2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTgl_Angsuran2.Location = New System.Drawing.Point(232, 137)
        Me.txtTgl_Angsuran2.Name = "txtTgl_Angsuran2"
        Me.txtTgl_Angsuran2.Size = New System.Drawing.Size(104, 25)
        Me.txtTgl_Angsuran2.TabIndex = 200
        Me.txtTgl_Angsuran2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJumlah
        '
        Me.txtJumlah.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJumlah.Location = New System.Drawing.Point(122, 168)
        Me.txtJumlah.Name = "txtJumlah"
        Me.txtJumlah.Size = New System.Drawing.Size(130, 26)
        Me.txtJumlah.TabIndex = 198
        Me.txtJumlah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 21)
        Me.Label5.TabIndex = 199
        Me.Label5.Text = "Jumlah Bayar"
        '
        'txtTgl_Angsuran
        '
        Me.txtTgl_Angsuran.Enabled = False
        Me.txtTgl_Angsuran.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTgl_Angsuran.Location = New System.Drawing.Point(122, 137)
        Me.txtTgl_Angsuran.Name = "txtTgl_Angsuran"
        Me.txtTgl_Angsuran.Size = New System.Drawing.Size(104, 25)
        Me.txtTgl_Angsuran.TabIndex = 196
        Me.txtTgl_Angsuran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(6, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Tanggal Angsuran"
        '
        'txtNo_Angsuran
        '
        Me.txtNo_Angsuran.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Angsuran.Location = New System.Drawing.Point(122, 106)
        Me.txtNo_Angsuran.MaxLength = 3
        Me.txtNo_Angsuran.Name = "txtNo_Angsuran"
        Me.txtNo_Angsuran.Size = New System.Drawing.Size(46, 25)
        Me.txtNo_Angsuran.TabIndex = 145
        Me.txtNo_Angsuran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(6, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 17)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "No. Angsuran"
        '
        'dtTanggal
        '
        Me.dtTanggal.Enabled = False
        Me.dtTanggal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTanggal.Location = New System.Drawing.Point(122, 44)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(104, 25)
        Me.dtTanggal.TabIndex = 193
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(6, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 17)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "Tanggal Bayar"
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek.Location = New System.Drawing.Point(122, 75)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(104, 25)
        Me.txtNo_Rek.TabIndex = 144
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(6, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 17)
        Me.Label1.TabIndex = 145
        Me.Label1.Text = "No. Rekening"
        '
        'cboCaraBayar
        '
        Me.cboCaraBayar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboCaraBayar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCaraBayar.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCaraBayar.FormattingEnabled = True
        Me.cboCaraBayar.Location = New System.Drawing.Point(145, 423)
        Me.cboCaraBayar.Name = "cboCaraBayar"
        Me.cboCaraBayar.Size = New System.Drawing.Size(130, 25)
        Me.cboCaraBayar.TabIndex = 211
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(29, 426)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 17)
        Me.Label8.TabIndex = 210
        Me.Label8.Text = "Cara Bayar"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtKeterangan)
        Me.GroupBox2.Controls.Add(Me.txtSisa2)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtDenda)
        Me.GroupBox2.Controls.Add(Me.lblDenda)
        Me.GroupBox2.Controls.Add(Me.txtBunga)
        Me.GroupBox2.Controls.Add(Me.lblBunga)
        Me.GroupBox2.Controls.Add(Me.lblPokok)
        Me.GroupBox2.Controls.Add(Me.txtPokok)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 236)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(483, 95)
        Me.GroupBox2.TabIndex = 200
        Me.GroupBox2.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label17.Location = New System.Drawing.Point(9, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 17)
        Me.Label17.TabIndex = 211
        Me.Label17.Text = "Keterangan"
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKeterangan.Location = New System.Drawing.Point(119, 63)
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(352, 25)
        Me.txtKeterangan.TabIndex = 201
        '
        'txtSisa2
        '
        Me.txtSisa2.Enabled = False
        Me.txtSisa2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSisa2.Location = New System.Drawing.Point(339, 33)
        Me.txtSisa2.Name = "txtSisa2"
        Me.txtSisa2.Size = New System.Drawing.Size(132, 24)
        Me.txtSisa2.TabIndex = 200
        Me.txtSisa2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label20.Location = New System.Drawing.Point(336, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 17)
        Me.Label20.TabIndex = 199
        Me.Label20.Text = "Sisa"
        '
        'txtDenda
        '
        Me.txtDenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDenda.Location = New System.Drawing.Point(229, 33)
        Me.txtDenda.Name = "txtDenda"
        Me.txtDenda.Size = New System.Drawing.Size(104, 24)
        Me.txtDenda.TabIndex = 198
        Me.txtDenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDenda
        '
        Me.lblDenda.AutoSize = True
        Me.lblDenda.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblDenda.Location = New System.Drawing.Point(226, 13)
        Me.lblDenda.Name = "lblDenda"
        Me.lblDenda.Size = New System.Drawing.Size(46, 17)
        Me.lblDenda.TabIndex = 195
        Me.lblDenda.Text = "Denda"
        '
        'txtBunga
        '
        Me.txtBunga.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBunga.Location = New System.Drawing.Point(119, 33)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(104, 24)
        Me.txtBunga.TabIndex = 144
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBunga
        '
        Me.lblBunga.AutoSize = True
        Me.lblBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBunga.Location = New System.Drawing.Point(119, 13)
        Me.lblBunga.Name = "lblBunga"
        Me.lblBunga.Size = New System.Drawing.Size(44, 17)
        Me.lblBunga.TabIndex = 145
        Me.lblBunga.Text = "Bunga"
        '
        'lblPokok
        '
        Me.lblPokok.AutoSize = True
        Me.lblPokok.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblPokok.Location = New System.Drawing.Point(6, 13)
        Me.lblPokok.Name = "lblPokok"
        Me.lblPokok.Size = New System.Drawing.Size(43, 17)
        Me.lblPokok.TabIndex = 143
        Me.lblPokok.Text = "Pokok"
        '
        'txtPokok
        '
        Me.txtPokok.Enabled = False
        Me.txtPokok.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPokok.Location = New System.Drawing.Point(9, 33)
        Me.txtPokok.Name = "txtPokok"
        Me.txtPokok.Size = New System.Drawing.Size(104, 24)
        Me.txtPokok.TabIndex = 142
        Me.txtPokok.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.txtBunga1)
        Me.GroupBox.Controls.Add(Me.txtAngsuran1)
        Me.GroupBox.Controls.Add(Me.lblPelunasan)
        Me.GroupBox.Controls.Add(Me.txtAlamat)
        Me.GroupBox.Controls.Add(Me.Label19)
        Me.GroupBox.Controls.Add(Me.txtPhone)
        Me.GroupBox.Controls.Add(Me.txtBunga_Denda)
        Me.GroupBox.Controls.Add(Me.Label16)
        Me.GroupBox.Controls.Add(Me.txtTBS_Rek)
        Me.GroupBox.Controls.Add(Me.Label10)
        Me.GroupBox.Controls.Add(Me.txtSisa)
        Me.GroupBox.Controls.Add(Me.Label23)
        Me.GroupBox.Controls.Add(Me.txtJenis)
        Me.GroupBox.Controls.Add(Me.txtRealisasi)
        Me.GroupBox.Controls.Add(Me.txtAngsuran)
        Me.GroupBox.Controls.Add(Me.Label18)
        Me.GroupBox.Controls.Add(Me.lblJW)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.txtNama)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.txtJT)
        Me.GroupBox.Controls.Add(Me.Label21)
        Me.GroupBox.Controls.Add(Me.txtJW)
        Me.GroupBox.Controls.Add(Me.Label22)
        Me.GroupBox.Controls.Add(Me.txtPinjaman)
        Me.GroupBox.Controls.Add(Me.Label25)
        Me.GroupBox.Controls.Add(Me.Label26)
        Me.GroupBox.Controls.Add(Me.txtSuku_Bunga)
        Me.GroupBox.Controls.Add(Me.Label28)
        Me.GroupBox.Controls.Add(Me.txtNo_Rek2)
        Me.GroupBox.Controls.Add(Me.Label29)
        Me.GroupBox.Location = New System.Drawing.Point(492, -3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(375, 379)
        Me.GroupBox.TabIndex = 201
        Me.GroupBox.TabStop = False
        '
        'lblPelunasan
        '
        Me.lblPelunasan.AutoSize = True
        Me.lblPelunasan.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblPelunasan.Location = New System.Drawing.Point(252, 349)
        Me.lblPelunasan.Name = "lblPelunasan"
        Me.lblPelunasan.Size = New System.Drawing.Size(80, 20)
        Me.lblPelunasan.TabIndex = 303
        Me.lblPelunasan.TabStop = True
        Me.lblPelunasan.Text = "Pelunasan"
        '
        'txtAlamat
        '
        Me.txtAlamat.Enabled = False
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamat.Location = New System.Drawing.Point(113, 78)
        Me.txtAlamat.Multiline = True
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(251, 48)
        Me.txtAlamat.TabIndex = 201
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(6, 81)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 17)
        Me.Label19.TabIndex = 202
        Me.Label19.Text = "Alamat"
        '
        'txtPhone
        '
        Me.txtPhone.Enabled = False
        Me.txtPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPhone.Location = New System.Drawing.Point(240, 163)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(124, 25)
        Me.txtPhone.TabIndex = 200
        '
        'txtBunga_Denda
        '
        Me.txtBunga_Denda.Enabled = False
        Me.txtBunga_Denda.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBunga_Denda.Location = New System.Drawing.Point(113, 317)
        Me.txtBunga_Denda.Name = "txtBunga_Denda"
        Me.txtBunga_Denda.Size = New System.Drawing.Size(133, 25)
        Me.txtBunga_Denda.TabIndex = 199
        Me.txtBunga_Denda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(6, 320)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(91, 17)
        Me.Label16.TabIndex = 198
        Me.Label16.Text = "Bunga+Denda"
        '
        'txtTBS_Rek
        '
        Me.txtTBS_Rek.Enabled = False
        Me.txtTBS_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTBS_Rek.Location = New System.Drawing.Point(271, 13)
        Me.txtTBS_Rek.Name = "txtTBS_Rek"
        Me.txtTBS_Rek.Size = New System.Drawing.Size(93, 25)
        Me.txtTBS_Rek.TabIndex = 197
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(212, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 17)
        Me.Label10.TabIndex = 196
        Me.Label10.Text = "TBS_Rek"
        '
        'txtSisa
        '
        Me.txtSisa.Enabled = False
        Me.txtSisa.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSisa.Location = New System.Drawing.Point(113, 348)
        Me.txtSisa.Name = "txtSisa"
        Me.txtSisa.Size = New System.Drawing.Size(133, 25)
        Me.txtSisa.TabIndex = 194
        Me.txtSisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label23.Location = New System.Drawing.Point(6, 351)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 17)
        Me.Label23.TabIndex = 195
        Me.Label23.Text = "Sisa"
        '
        'txtJenis
        '
        Me.txtJenis.Enabled = False
        Me.txtJenis.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJenis.Location = New System.Drawing.Point(240, 132)
        Me.txtJenis.Name = "txtJenis"
        Me.txtJenis.Size = New System.Drawing.Size(124, 25)
        Me.txtJenis.TabIndex = 192
        '
        'txtRealisasi
        '
        Me.txtRealisasi.Enabled = False
        Me.txtRealisasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRealisasi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtRealisasi.Location = New System.Drawing.Point(113, 163)
        Me.txtRealisasi.Name = "txtRealisasi"
        Me.txtRealisasi.Size = New System.Drawing.Size(108, 25)
        Me.txtRealisasi.TabIndex = 191
        '
        'txtAngsuran
        '
        Me.txtAngsuran.Enabled = False
        Me.txtAngsuran.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAngsuran.Location = New System.Drawing.Point(113, 286)
        Me.txtAngsuran.Name = "txtAngsuran"
        Me.txtAngsuran.Size = New System.Drawing.Size(133, 25)
        Me.txtAngsuran.TabIndex = 182
        Me.txtAngsuran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label18.Location = New System.Drawing.Point(6, 289)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 17)
        Me.Label18.TabIndex = 183
        Me.Label18.Text = "Angsuran Pokok"
        '
        'lblJW
        '
        Me.lblJW.AutoSize = True
        Me.lblJW.Enabled = False
        Me.lblJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblJW.Location = New System.Drawing.Point(157, 197)
        Me.lblJW.Name = "lblJW"
        Me.lblJW.Size = New System.Drawing.Size(68, 17)
        Me.lblJW.TabIndex = 177
        Me.lblJW.Text = "Bulan/Hari"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(157, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 17)
        Me.Label6.TabIndex = 175
        Me.Label6.Text = "% Per Bulan"
        '
        'txtNama
        '
        Me.txtNama.Enabled = False
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(113, 44)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(251, 25)
        Me.txtNama.TabIndex = 173
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(6, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 17)
        Me.Label7.TabIndex = 174
        Me.Label7.Text = "Nama Nasabah"
        '
        'txtJT
        '
        Me.txtJT.Enabled = False
        Me.txtJT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJT.Location = New System.Drawing.Point(113, 225)
        Me.txtJT.Name = "txtJT"
        Me.txtJT.Size = New System.Drawing.Size(85, 25)
        Me.txtJT.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(6, 228)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 17)
        Me.Label21.TabIndex = 167
        Me.Label21.Text = "Jatuh Tempo"
        '
        'txtJW
        '
        Me.txtJW.Enabled = False
        Me.txtJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJW.Location = New System.Drawing.Point(113, 194)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(44, 25)
        Me.txtJW.TabIndex = 7
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label22.Location = New System.Drawing.Point(6, 197)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 17)
        Me.Label22.TabIndex = 161
        Me.Label22.Text = "Jangka Waktu"
        '
        'txtPinjaman
        '
        Me.txtPinjaman.Enabled = False
        Me.txtPinjaman.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPinjaman.Location = New System.Drawing.Point(113, 255)
        Me.txtPinjaman.Name = "txtPinjaman"
        Me.txtPinjaman.Size = New System.Drawing.Size(133, 25)
        Me.txtPinjaman.TabIndex = 4
        Me.txtPinjaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label25.Location = New System.Drawing.Point(6, 258)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 17)
        Me.Label25.TabIndex = 155
        Me.Label25.Text = "Jml. Pinjaman"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label26.Location = New System.Drawing.Point(6, 169)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 17)
        Me.Label26.TabIndex = 149
        Me.Label26.Text = "Realisasi"
        '
        'txtSuku_Bunga
        '
        Me.txtSuku_Bunga.Enabled = False
        Me.txtSuku_Bunga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSuku_Bunga.Location = New System.Drawing.Point(113, 132)
        Me.txtSuku_Bunga.Name = "txtSuku_Bunga"
        Me.txtSuku_Bunga.Size = New System.Drawing.Size(44, 25)
        Me.txtSuku_Bunga.TabIndex = 2
        Me.txtSuku_Bunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label28.Location = New System.Drawing.Point(6, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 17)
        Me.Label28.TabIndex = 143
        Me.Label28.Text = "Suku Bunga"
        '
        'txtNo_Rek2
        '
        Me.txtNo_Rek2.Enabled = False
        Me.txtNo_Rek2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek2.Location = New System.Drawing.Point(113, 13)
        Me.txtNo_Rek2.Name = "txtNo_Rek2"
        Me.txtNo_Rek2.Size = New System.Drawing.Size(93, 25)
        Me.txtNo_Rek2.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label29.Location = New System.Drawing.Point(6, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 17)
        Me.Label29.TabIndex = 141
        Me.Label29.Text = "No. Rekening"
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG.DefaultCellStyle = DataGridViewCellStyle9
        Me.DG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DG.Location = New System.Drawing.Point(3, 382)
        Me.DG.Name = "DG"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DG.Size = New System.Drawing.Size(864, 196)
        Me.DG.TabIndex = 202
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
        Me.btnSimpan.Location = New System.Drawing.Point(151, 337)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(60, 39)
        Me.btnSimpan.TabIndex = 203
        Me.btnSimpan.Text = "Save"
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
        Me.btnBatal.Location = New System.Drawing.Point(339, 337)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(60, 39)
        Me.btnBatal.TabIndex = 205
        Me.btnBatal.Text = "&Batal"
        Me.btnBatal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(217, 337)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(55, 39)
        Me.btnPrint.TabIndex = 204
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint.UseMnemonic = False
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(492, 382)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(375, 39)
        Me.CR.TabIndex = 209
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'btnPrintReport
        '
        Me.btnPrintReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPrintReport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrintReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintReport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintReport.ForeColor = System.Drawing.Color.Black
        Me.btnPrintReport.Location = New System.Drawing.Point(661, 584)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(206, 27)
        Me.btnPrintReport.TabIndex = 211
        Me.btnPrintReport.Text = "Cetak Laporan Nasabah Ini"
        Me.btnPrintReport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintReport.UseVisualStyleBackColor = True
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
        Me.btnTutup.Location = New System.Drawing.Point(405, 337)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 39)
        Me.btnTutup.TabIndex = 212
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'btnLayout
        '
        Me.btnLayout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLayout.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayout.ForeColor = System.Drawing.Color.Black
        Me.btnLayout.Image = CType(resources.GetObject("btnLayout.Image"), System.Drawing.Image)
        Me.btnLayout.Location = New System.Drawing.Point(278, 337)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(55, 39)
        Me.btnLayout.TabIndex = 298
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLayout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLayout.UseMnemonic = False
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'txtBunga1
        '
        Me.txtBunga1.Enabled = False
        Me.txtBunga1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBunga1.Location = New System.Drawing.Point(252, 317)
        Me.txtBunga1.Name = "txtBunga1"
        Me.txtBunga1.Size = New System.Drawing.Size(112, 25)
        Me.txtBunga1.TabIndex = 309
        Me.txtBunga1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAngsuran1
        '
        Me.txtAngsuran1.Enabled = False
        Me.txtAngsuran1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAngsuran1.Location = New System.Drawing.Point(252, 286)
        Me.txtAngsuran1.Name = "txtAngsuran1"
        Me.txtAngsuran1.Size = New System.Drawing.Size(112, 25)
        Me.txtAngsuran1.TabIndex = 308
        Me.txtAngsuran1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PB_Angsuran
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(870, 611)
        Me.Controls.Add(Me.btnLayout)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnPrintReport)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboCaraBayar)
        Me.Controls.Add(Me.Label8)
        Me.Name = "PB_Angsuran"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Penerimaan Angsuran Piutang Bulanan"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNo_Trx As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTgl_Angsuran As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Angsuran As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJumlah As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDenda As System.Windows.Forms.TextBox
    Friend WithEvents lblDenda As System.Windows.Forms.Label
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents lblBunga As System.Windows.Forms.Label
    Friend WithEvents lblPokok As System.Windows.Forms.Label
    Friend WithEvents txtPokok As System.Windows.Forms.TextBox
    Friend WithEvents txtSisa2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtRealisasi As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAngsuran As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblJW As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJT As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPinjaman As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSuku_Bunga As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Rek2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtKeterlambatan As System.Windows.Forms.TextBox
    Friend WithEvents txtTgl_Angsuran2 As System.Windows.Forms.TextBox
    Friend WithEvents txtJenis As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtJurnal_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtMinimum As System.Windows.Forms.TextBox
    Friend WithEvents txtSisa As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboCaraBayar As System.Windows.Forms.ComboBox
    Friend WithEvents txtTBS_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBunga_Denda As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMinimum2 As System.Windows.Forms.TextBox
    Friend WithEvents btnPrintReport As System.Windows.Forms.Button
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
