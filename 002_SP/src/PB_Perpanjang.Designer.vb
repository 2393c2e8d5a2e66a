<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PB_Perpanjang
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PB_Perpanjang))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnLayout = New System.Windows.Forms.Button
        Me.txtSaldo = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtPiutang = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCash = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtTagihan = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTunggakanTotal = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtAdm = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtNo_Trx = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblJW = New System.Windows.Forms.Label
        Me.txtJW = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.btnBatal = New System.Windows.Forms.Button
        Me.btnCari = New System.Windows.Forms.Button
        Me.txtNo_Rek = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTunggakanLalu = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTunggakanDenda = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTunggakanBunga = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtSisa = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.dtJT_New = New System.Windows.Forms.DateTimePicker
        Me.txtPinjaman = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblJW2 = New System.Windows.Forms.Label
        Me.txtJW2 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.dtRealisasi = New System.Windows.Forms.DateTimePicker
        Me.txtBunga = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.txtSex = New System.Windows.Forms.TextBox
        Me.txtNo_Identitas = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAgama = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTanggal_L = New System.Windows.Forms.MaskedTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPekerjaan = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtKota = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTempat_L = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtAlamat = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNama = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNo_ID = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkTunggakan = New System.Windows.Forms.CheckBox
        Me.CR = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.txtJurnal_ID = New System.Windows.Forms.TextBox
        Me.PB_Head = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLayout)
        Me.GroupBox1.Controls.Add(Me.txtSaldo)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.txtPiutang)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtCash)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtTagihan)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtTunggakanTotal)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtAdm)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.dtTanggal)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtNo_Trx)
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.lblJW)
        Me.GroupBox1.Controls.Add(Me.txtJW)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnSimpan)
        Me.GroupBox1.Controls.Add(Me.btnBatal)
        Me.GroupBox1.Controls.Add(Me.btnCari)
        Me.GroupBox1.Controls.Add(Me.txtNo_Rek)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 374)
        Me.GroupBox1.TabIndex = 145
        Me.GroupBox1.TabStop = False
        '
        'btnLayout
        '
        Me.btnLayout.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLayout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLayout.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLayout.ForeColor = System.Drawing.Color.Black
        Me.btnLayout.Image = CType(resources.GetObject("btnLayout.Image"), System.Drawing.Image)
        Me.btnLayout.Location = New System.Drawing.Point(186, 325)
        Me.btnLayout.Name = "btnLayout"
        Me.btnLayout.Size = New System.Drawing.Size(52, 39)
        Me.btnLayout.TabIndex = 318
        Me.btnLayout.Text = "Layout"
        Me.btnLayout.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLayout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLayout.UseMnemonic = False
        Me.btnLayout.UseVisualStyleBackColor = True
        '
        'txtSaldo
        '
        Me.txtSaldo.Enabled = False
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSaldo.Location = New System.Drawing.Point(133, 292)
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(170, 25)
        Me.txtSaldo.TabIndex = 316
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label33.Location = New System.Drawing.Point(7, 297)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 17)
        Me.Label33.TabIndex = 317
        Me.Label33.Text = "Saldo Baru"
        '
        'txtPiutang
        '
        Me.txtPiutang.Enabled = False
        Me.txtPiutang.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPiutang.Location = New System.Drawing.Point(133, 261)
        Me.txtPiutang.Name = "txtPiutang"
        Me.txtPiutang.Size = New System.Drawing.Size(170, 25)
        Me.txtPiutang.TabIndex = 314
        Me.txtPiutang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label32.Location = New System.Drawing.Point(6, 267)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 17)
        Me.Label32.TabIndex = 315
        Me.Label32.Text = "Penambahan Saldo"
        '
        'txtCash
        '
        Me.txtCash.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCash.Location = New System.Drawing.Point(133, 230)
        Me.txtCash.Name = "txtCash"
        Me.txtCash.Size = New System.Drawing.Size(169, 25)
        Me.txtCash.TabIndex = 312
        Me.txtCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label29.Location = New System.Drawing.Point(7, 236)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 17)
        Me.Label29.TabIndex = 313
        Me.Label29.Text = "Bayar Tunai"
        '
        'txtTagihan
        '
        Me.txtTagihan.Enabled = False
        Me.txtTagihan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTagihan.Location = New System.Drawing.Point(133, 199)
        Me.txtTagihan.Name = "txtTagihan"
        Me.txtTagihan.Size = New System.Drawing.Size(169, 25)
        Me.txtTagihan.TabIndex = 310
        Me.txtTagihan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label27.Location = New System.Drawing.Point(7, 205)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 17)
        Me.Label27.TabIndex = 311
        Me.Label27.Text = "Total Tagihan"
        '
        'txtTunggakanTotal
        '
        Me.txtTunggakanTotal.Enabled = False
        Me.txtTunggakanTotal.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTunggakanTotal.Location = New System.Drawing.Point(133, 168)
        Me.txtTunggakanTotal.Name = "txtTunggakanTotal"
        Me.txtTunggakanTotal.Size = New System.Drawing.Size(169, 25)
        Me.txtTunggakanTotal.TabIndex = 308
        Me.txtTunggakanTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label26.Location = New System.Drawing.Point(6, 174)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 17)
        Me.Label26.TabIndex = 309
        Me.Label26.Text = "Total Tunggakan"
        '
        'txtAdm
        '
        Me.txtAdm.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAdm.Location = New System.Drawing.Point(133, 137)
        Me.txtAdm.Name = "txtAdm"
        Me.txtAdm.Size = New System.Drawing.Size(169, 25)
        Me.txtAdm.TabIndex = 304
        Me.txtAdm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label22.Location = New System.Drawing.Point(6, 140)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 17)
        Me.Label22.TabIndex = 305
        Me.Label22.Text = "Administrasi"
        '
        'dtTanggal
        '
        Me.dtTanggal.Enabled = False
        Me.dtTanggal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTanggal.Location = New System.Drawing.Point(133, 44)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(104, 25)
        Me.dtTanggal.TabIndex = 303
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label20.Location = New System.Drawing.Point(6, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(111, 17)
        Me.Label20.TabIndex = 302
        Me.Label20.Text = "Tanggal Transaksi"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(6, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 17)
        Me.Label21.TabIndex = 301
        Me.Label21.Text = "No. Transaksi"
        '
        'txtNo_Trx
        '
        Me.txtNo_Trx.Enabled = False
        Me.txtNo_Trx.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Trx.Location = New System.Drawing.Point(133, 13)
        Me.txtNo_Trx.Name = "txtNo_Trx"
        Me.txtNo_Trx.Size = New System.Drawing.Size(104, 25)
        Me.txtNo_Trx.TabIndex = 300
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(244, 325)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(59, 39)
        Me.btnClose.TabIndex = 299
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblJW
        '
        Me.lblJW.AutoSize = True
        Me.lblJW.Enabled = False
        Me.lblJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblJW.Location = New System.Drawing.Point(183, 109)
        Me.lblJW.Name = "lblJW"
        Me.lblJW.Size = New System.Drawing.Size(0, 17)
        Me.lblJW.TabIndex = 288
        '
        'txtJW
        '
        Me.txtJW.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJW.Location = New System.Drawing.Point(133, 106)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(44, 25)
        Me.txtJW.TabIndex = 221
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(6, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 17)
        Me.Label9.TabIndex = 222
        Me.Label9.Text = "Jangka Waktu +"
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
        Me.btnSimpan.Location = New System.Drawing.Point(54, 325)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(60, 39)
        Me.btnSimpan.TabIndex = 218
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
        Me.btnBatal.Enabled = False
        Me.btnBatal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatal.ForeColor = System.Drawing.Color.Black
        Me.btnBatal.Image = CType(resources.GetObject("btnBatal.Image"), System.Drawing.Image)
        Me.btnBatal.Location = New System.Drawing.Point(120, 325)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(60, 39)
        Me.btnBatal.TabIndex = 220
        Me.btnBatal.Text = "&Batal"
        Me.btnBatal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBatal.UseVisualStyleBackColor = True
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
        Me.btnCari.Location = New System.Drawing.Point(243, 75)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(60, 25)
        Me.btnCari.TabIndex = 209
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek.Location = New System.Drawing.Point(133, 75)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(104, 25)
        Me.txtNo_Rek.TabIndex = 144
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(6, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 17)
        Me.Label1.TabIndex = 145
        Me.Label1.Text = "No. Rekening"
        '
        'txtTunggakanLalu
        '
        Me.txtTunggakanLalu.Enabled = False
        Me.txtTunggakanLalu.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTunggakanLalu.Location = New System.Drawing.Point(122, 266)
        Me.txtTunggakanLalu.Name = "txtTunggakanLalu"
        Me.txtTunggakanLalu.Size = New System.Drawing.Size(173, 25)
        Me.txtTunggakanLalu.TabIndex = 306
        Me.txtTunggakanLalu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label18.Location = New System.Drawing.Point(4, 272)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(99, 17)
        Me.Label18.TabIndex = 307
        Me.Label18.Text = "Tunggakan Lalu"
        '
        'txtTunggakanDenda
        '
        Me.txtTunggakanDenda.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTunggakanDenda.Location = New System.Drawing.Point(122, 235)
        Me.txtTunggakanDenda.Name = "txtTunggakanDenda"
        Me.txtTunggakanDenda.Size = New System.Drawing.Size(173, 25)
        Me.txtTunggakanDenda.TabIndex = 304
        Me.txtTunggakanDenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label17.Location = New System.Drawing.Point(2, 241)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(114, 17)
        Me.Label17.TabIndex = 305
        Me.Label17.Text = "Tunggakan Denda"
        '
        'txtTunggakanBunga
        '
        Me.txtTunggakanBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTunggakanBunga.Location = New System.Drawing.Point(122, 205)
        Me.txtTunggakanBunga.Name = "txtTunggakanBunga"
        Me.txtTunggakanBunga.Size = New System.Drawing.Size(173, 25)
        Me.txtTunggakanBunga.TabIndex = 302
        Me.txtTunggakanBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(2, 211)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 17)
        Me.Label13.TabIndex = 303
        Me.Label13.Text = "Tunggakan Bunga"
        '
        'txtSisa
        '
        Me.txtSisa.Enabled = False
        Me.txtSisa.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSisa.Location = New System.Drawing.Point(122, 174)
        Me.txtSisa.Name = "txtSisa"
        Me.txtSisa.Size = New System.Drawing.Size(173, 25)
        Me.txtSisa.TabIndex = 300
        Me.txtSisa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(2, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 17)
        Me.Label4.TabIndex = 301
        Me.Label4.Text = "Sisa"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(2, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 17)
        Me.Label19.TabIndex = 287
        Me.Label19.Text = "J.Tempo"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label23.Location = New System.Drawing.Point(172, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 17)
        Me.Label23.TabIndex = 296
        Me.Label23.Text = "% Per Bulan"
        '
        'dtJT_New
        '
        Me.dtJT_New.Enabled = False
        Me.dtJT_New.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtJT_New.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtJT_New.Location = New System.Drawing.Point(122, 112)
        Me.dtJT_New.Name = "dtJT_New"
        Me.dtJT_New.Size = New System.Drawing.Size(108, 25)
        Me.dtJT_New.TabIndex = 286
        Me.dtJT_New.Value = New Date(2012, 1, 27, 0, 0, 0, 0)
        '
        'txtPinjaman
        '
        Me.txtPinjaman.Enabled = False
        Me.txtPinjaman.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPinjaman.Location = New System.Drawing.Point(122, 143)
        Me.txtPinjaman.Name = "txtPinjaman"
        Me.txtPinjaman.Size = New System.Drawing.Size(173, 25)
        Me.txtPinjaman.TabIndex = 285
        Me.txtPinjaman.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label24.Location = New System.Drawing.Point(2, 149)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 17)
        Me.Label24.TabIndex = 286
        Me.Label24.Text = "Jml Pinjaman"
        '
        'lblJW2
        '
        Me.lblJW2.AutoSize = True
        Me.lblJW2.Enabled = False
        Me.lblJW2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblJW2.Location = New System.Drawing.Point(176, 84)
        Me.lblJW2.Name = "lblJW2"
        Me.lblJW2.Size = New System.Drawing.Size(68, 17)
        Me.lblJW2.TabIndex = 276
        Me.lblJW2.Text = "Bulan/Hari"
        '
        'txtJW2
        '
        Me.txtJW2.Enabled = False
        Me.txtJW2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJW2.Location = New System.Drawing.Point(122, 81)
        Me.txtJW2.Name = "txtJW2"
        Me.txtJW2.Size = New System.Drawing.Size(44, 25)
        Me.txtJW2.TabIndex = 274
        Me.txtJW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label30.Location = New System.Drawing.Point(2, 83)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 17)
        Me.Label30.TabIndex = 275
        Me.Label30.Text = "Jangka Waktu"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label31.Location = New System.Drawing.Point(2, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(58, 17)
        Me.Label31.TabIndex = 273
        Me.Label31.Text = "Realisasi"
        '
        'dtRealisasi
        '
        Me.dtRealisasi.Enabled = False
        Me.dtRealisasi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtRealisasi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtRealisasi.Location = New System.Drawing.Point(122, 50)
        Me.dtRealisasi.Name = "dtRealisasi"
        Me.dtRealisasi.Size = New System.Drawing.Size(108, 25)
        Me.dtRealisasi.TabIndex = 272
        Me.dtRealisasi.Value = New Date(2012, 1, 27, 0, 0, 0, 0)
        '
        'txtBunga
        '
        Me.txtBunga.Enabled = False
        Me.txtBunga.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBunga.Location = New System.Drawing.Point(122, 19)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(44, 25)
        Me.txtBunga.TabIndex = 267
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label34.Location = New System.Drawing.Point(2, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(75, 17)
        Me.Label34.TabIndex = 269
        Me.Label34.Text = "Suku Bunga"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.txtSex)
        Me.GroupBox.Controls.Add(Me.txtNo_Identitas)
        Me.GroupBox.Controls.Add(Me.Label10)
        Me.GroupBox.Controls.Add(Me.txtAgama)
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.txtTanggal_L)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.txtPhone)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.txtPekerjaan)
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.txtKota)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.Label11)
        Me.GroupBox.Controls.Add(Me.txtTempat_L)
        Me.GroupBox.Controls.Add(Me.Label12)
        Me.GroupBox.Controls.Add(Me.txtAlamat)
        Me.GroupBox.Controls.Add(Me.Label14)
        Me.GroupBox.Controls.Add(Me.txtNama)
        Me.GroupBox.Controls.Add(Me.Label15)
        Me.GroupBox.Controls.Add(Me.txtNo_ID)
        Me.GroupBox.Controls.Add(Me.Label16)
        Me.GroupBox.Enabled = False
        Me.GroupBox.Location = New System.Drawing.Point(642, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(301, 374)
        Me.GroupBox.TabIndex = 146
        Me.GroupBox.TabStop = False
        '
        'txtSex
        '
        Me.txtSex.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSex.Location = New System.Drawing.Point(104, 325)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(101, 25)
        Me.txtSex.TabIndex = 170
        '
        'txtNo_Identitas
        '
        Me.txtNo_Identitas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Identitas.Location = New System.Drawing.Point(104, 45)
        Me.txtNo_Identitas.Name = "txtNo_Identitas"
        Me.txtNo_Identitas.Size = New System.Drawing.Size(151, 25)
        Me.txtNo_Identitas.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(6, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 17)
        Me.Label10.TabIndex = 169
        Me.Label10.Text = "No KTP/SIM"
        '
        'txtAgama
        '
        Me.txtAgama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAgama.Location = New System.Drawing.Point(104, 294)
        Me.txtAgama.Name = "txtAgama"
        Me.txtAgama.Size = New System.Drawing.Size(151, 25)
        Me.txtAgama.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(6, 297)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = "Agama"
        '
        'txtTanggal_L
        '
        Me.txtTanggal_L.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanggal_L.Location = New System.Drawing.Point(104, 263)
        Me.txtTanggal_L.Mask = "0000/00/00"
        Me.txtTanggal_L.Name = "txtTanggal_L"
        Me.txtTanggal_L.Size = New System.Drawing.Size(84, 25)
        Me.txtTanggal_L.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(6, 328)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 17)
        Me.Label8.TabIndex = 163
        Me.Label8.Text = "Sex"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPhone.Location = New System.Drawing.Point(104, 199)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(151, 25)
        Me.txtPhone.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(6, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 161
        Me.Label7.Text = "Telephone"
        '
        'txtPekerjaan
        '
        Me.txtPekerjaan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPekerjaan.Location = New System.Drawing.Point(104, 168)
        Me.txtPekerjaan.Name = "txtPekerjaan"
        Me.txtPekerjaan.Size = New System.Drawing.Size(151, 25)
        Me.txtPekerjaan.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(6, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 17)
        Me.Label3.TabIndex = 159
        Me.Label3.Text = "Pekerjaan"
        '
        'txtKota
        '
        Me.txtKota.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKota.Location = New System.Drawing.Point(104, 137)
        Me.txtKota.Name = "txtKota"
        Me.txtKota.Size = New System.Drawing.Size(151, 25)
        Me.txtKota.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(6, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 17)
        Me.Label6.TabIndex = 155
        Me.Label6.Text = "Kota"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(6, 263)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 17)
        Me.Label11.TabIndex = 149
        Me.Label11.Text = "Tanggal Lahir"
        '
        'txtTempat_L
        '
        Me.txtTempat_L.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTempat_L.Location = New System.Drawing.Point(104, 230)
        Me.txtTempat_L.Name = "txtTempat_L"
        Me.txtTempat_L.Size = New System.Drawing.Size(151, 25)
        Me.txtTempat_L.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(6, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 17)
        Me.Label12.TabIndex = 147
        Me.Label12.Text = "Tempat Lahir"
        '
        'txtAlamat
        '
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamat.Location = New System.Drawing.Point(104, 106)
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(189, 25)
        Me.txtAlamat.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(6, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 17)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Alamat"
        '
        'txtNama
        '
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(104, 75)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(189, 25)
        Me.txtNama.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(6, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 143
        Me.Label15.Text = "Nama"
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_ID.Location = New System.Drawing.Point(104, 13)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(101, 25)
        Me.txtNo_ID.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(6, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 17)
        Me.Label16.TabIndex = 141
        Me.Label16.Text = "ID Nasabah"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTunggakan)
        Me.GroupBox2.Controls.Add(Me.txtTunggakanLalu)
        Me.GroupBox2.Controls.Add(Me.txtBunga)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.txtTunggakanDenda)
        Me.GroupBox2.Controls.Add(Me.dtRealisasi)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.txtTunggakanBunga)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtJW2)
        Me.GroupBox2.Controls.Add(Me.txtSisa)
        Me.GroupBox2.Controls.Add(Me.lblJW2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtPinjaman)
        Me.GroupBox2.Controls.Add(Me.dtJT_New)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Location = New System.Drawing.Point(335, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(301, 374)
        Me.GroupBox2.TabIndex = 159
        Me.GroupBox2.TabStop = False
        '
        'chkTunggakan
        '
        Me.chkTunggakan.AutoSize = True
        Me.chkTunggakan.Location = New System.Drawing.Point(122, 302)
        Me.chkTunggakan.Name = "chkTunggakan"
        Me.chkTunggakan.Size = New System.Drawing.Size(150, 17)
        Me.chkTunggakan.TabIndex = 308
        Me.chkTunggakan.Text = "Tunggakan Tidak Dibayar"
        Me.chkTunggakan.UseVisualStyleBackColor = True
        '
        'CR
        '
        Me.CR.ActiveViewIndex = -1
        Me.CR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR.DisplayGroupTree = False
        Me.CR.Location = New System.Drawing.Point(340, 383)
        Me.CR.Name = "CR"
        Me.CR.SelectionFormula = ""
        Me.CR.Size = New System.Drawing.Size(289, 30)
        Me.CR.TabIndex = 318
        Me.CR.ViewTimeSelectionFormula = ""
        Me.CR.Visible = False
        '
        'txtJurnal_ID
        '
        Me.txtJurnal_ID.Enabled = False
        Me.txtJurnal_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJurnal_ID.Location = New System.Drawing.Point(19, 383)
        Me.txtJurnal_ID.Name = "txtJurnal_ID"
        Me.txtJurnal_ID.Size = New System.Drawing.Size(104, 25)
        Me.txtJurnal_ID.TabIndex = 318
        '
        'PB_Head
        '
        Me.PB_Head.Enabled = False
        Me.PB_Head.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PB_Head.Location = New System.Drawing.Point(19, 414)
        Me.PB_Head.Name = "PB_Head"
        Me.PB_Head.Size = New System.Drawing.Size(104, 25)
        Me.PB_Head.TabIndex = 319
        '
        'PB_Perpanjang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(952, 382)
        Me.Controls.Add(Me.CR)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.PB_Head)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtJurnal_ID)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "PB_Perpanjang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Perpanjangan Jangka Waktu Kredit"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtNo_Identitas As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAgama As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTanggal_L As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPekerjaan As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKota As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTempat_L As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSex As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents txtPinjaman As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblJW2 As System.Windows.Forms.Label
    Friend WithEvents txtJW2 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents dtRealisasi As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblJW As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dtJT_New As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtSisa As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTunggakanBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTunggakanDenda As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTunggakanLalu As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Trx As System.Windows.Forms.TextBox
    Friend WithEvents txtAdm As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTunggakanTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPiutang As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCash As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtTagihan As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSaldo As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtJurnal_ID As System.Windows.Forms.TextBox
    Friend WithEvents PB_Head As System.Windows.Forms.TextBox
    Friend WithEvents btnLayout As System.Windows.Forms.Button
    Friend WithEvents chkTunggakan As System.Windows.Forms.CheckBox
    Private WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
