Partial Class MoPul
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MoPul))
        Me.grpMoPul = New System.Windows.Forms.GroupBox()
        Me.btnFinance = New System.Windows.Forms.Button()
        Me.btnInternetTV = New System.Windows.Forms.Button()
        Me.btnPDAM = New System.Windows.Forms.Button()
        Me.btnPBB = New System.Windows.Forms.Button()
        Me.btnPascaBayar = New System.Windows.Forms.Button()
        Me.btnPrabayar = New System.Windows.Forms.Button()
        Me.btnListTransaksi = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboCaraBayar = New System.Windows.Forms.ComboBox()
        Me.txtHPP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.btnNewReff_ID_Postpaid = New System.Windows.Forms.Button()
        Me.btnNewReff_ID = New System.Windows.Forms.Button()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.btnWebAPI = New System.Windows.Forms.Button()
        Me.btnOpenWeb = New System.Windows.Forms.Button()
        Me.cboTipe = New System.Windows.Forms.ComboBox()
        Me.btnCheckBalance = New System.Windows.Forms.Button()
        Me.btnPay = New System.Windows.Forms.Button()
        Me.btnPriceList = New System.Windows.Forms.Button()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.btnTopup = New System.Windows.Forms.Button()
        Me.lblKodePulsa = New System.Windows.Forms.Label()
        Me.btnCek = New System.Windows.Forms.Button()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.txtKodePulsa = New System.Windows.Forms.TextBox()
        Me.txtReff_ID = New System.Windows.Forms.TextBox()
        Me.txtReff_ID_Postpaid = New System.Windows.Forms.TextBox()
        Me.RTBResponse = New System.Windows.Forms.RichTextBox()
        Me.TimerCekStatus = New System.Windows.Forms.Timer(Me.components)
        Me.PanelTBS = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSaldo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNo_Trx = New System.Windows.Forms.TextBox()
        Me.txtSex = New System.Windows.Forms.TextBox()
        Me.txtNo_Identitas = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAgama = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTanggal_L = New System.Windows.Forms.MaskedTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPekerjaan = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtProv = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKota = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTempat_L = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNo_ID = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSaldo_Lalu = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.txtNo_Rek = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpMoPul.SuspendLayout()
        Me.PanelTBS.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMoPul
        '
        Me.grpMoPul.Controls.Add(Me.btnFinance)
        Me.grpMoPul.Controls.Add(Me.btnInternetTV)
        Me.grpMoPul.Controls.Add(Me.btnPDAM)
        Me.grpMoPul.Controls.Add(Me.btnPBB)
        Me.grpMoPul.Controls.Add(Me.btnPascaBayar)
        Me.grpMoPul.Controls.Add(Me.btnPrabayar)
        Me.grpMoPul.Controls.Add(Me.btnListTransaksi)
        Me.grpMoPul.Controls.Add(Me.Label2)
        Me.grpMoPul.Controls.Add(Me.cboCaraBayar)
        Me.grpMoPul.Controls.Add(Me.txtHPP)
        Me.grpMoPul.Controls.Add(Me.Label1)
        Me.grpMoPul.Controls.Add(Me.txtHarga)
        Me.grpMoPul.Controls.Add(Me.btnNewReff_ID_Postpaid)
        Me.grpMoPul.Controls.Add(Me.btnNewReff_ID)
        Me.grpMoPul.Controls.Add(Me.btnReload)
        Me.grpMoPul.Controls.Add(Me.btnWebAPI)
        Me.grpMoPul.Controls.Add(Me.btnOpenWeb)
        Me.grpMoPul.Controls.Add(Me.cboTipe)
        Me.grpMoPul.Controls.Add(Me.btnCheckBalance)
        Me.grpMoPul.Controls.Add(Me.btnPay)
        Me.grpMoPul.Controls.Add(Me.btnPriceList)
        Me.grpMoPul.Controls.Add(Me.lblPhone)
        Me.grpMoPul.Controls.Add(Me.btnTopup)
        Me.grpMoPul.Controls.Add(Me.lblKodePulsa)
        Me.grpMoPul.Controls.Add(Me.btnCek)
        Me.grpMoPul.Controls.Add(Me.txtNumber)
        Me.grpMoPul.Controls.Add(Me.txtKodePulsa)
        Me.grpMoPul.Controls.Add(Me.txtReff_ID)
        Me.grpMoPul.Controls.Add(Me.txtReff_ID_Postpaid)
        Me.grpMoPul.Controls.Add(Me.RTBResponse)
        Me.grpMoPul.Location = New System.Drawing.Point(12, 12)
        Me.grpMoPul.Name = "grpMoPul"
        Me.grpMoPul.Size = New System.Drawing.Size(395, 639)
        Me.grpMoPul.TabIndex = 264
        Me.grpMoPul.TabStop = False
        '
        'btnFinance
        '
        Me.btnFinance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFinance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinance.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFinance.FlatAppearance.BorderSize = 2
        Me.btnFinance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFinance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinance.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinance.Location = New System.Drawing.Point(215, 53)
        Me.btnFinance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnFinance.Name = "btnFinance"
        Me.btnFinance.Size = New System.Drawing.Size(79, 64)
        Me.btnFinance.TabIndex = 272
        Me.btnFinance.Text = "Finance"
        Me.btnFinance.UseVisualStyleBackColor = True
        '
        'btnInternetTV
        '
        Me.btnInternetTV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInternetTV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInternetTV.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInternetTV.FlatAppearance.BorderSize = 2
        Me.btnInternetTV.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnInternetTV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInternetTV.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInternetTV.Location = New System.Drawing.Point(128, 53)
        Me.btnInternetTV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnInternetTV.Name = "btnInternetTV"
        Me.btnInternetTV.Size = New System.Drawing.Size(79, 64)
        Me.btnInternetTV.TabIndex = 271
        Me.btnInternetTV.Text = "Internet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TV"
        Me.btnInternetTV.UseVisualStyleBackColor = True
        '
        'btnPDAM
        '
        Me.btnPDAM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDAM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPDAM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPDAM.FlatAppearance.BorderSize = 2
        Me.btnPDAM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPDAM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDAM.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDAM.Location = New System.Drawing.Point(302, 53)
        Me.btnPDAM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPDAM.Name = "btnPDAM"
        Me.btnPDAM.Size = New System.Drawing.Size(81, 30)
        Me.btnPDAM.TabIndex = 270
        Me.btnPDAM.Text = "PDAM"
        Me.btnPDAM.UseVisualStyleBackColor = True
        '
        'btnPBB
        '
        Me.btnPBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPBB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPBB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPBB.FlatAppearance.BorderSize = 2
        Me.btnPBB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPBB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPBB.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPBB.Location = New System.Drawing.Point(302, 87)
        Me.btnPBB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPBB.Name = "btnPBB"
        Me.btnPBB.Size = New System.Drawing.Size(81, 30)
        Me.btnPBB.TabIndex = 269
        Me.btnPBB.Text = "PBB"
        Me.btnPBB.UseVisualStyleBackColor = True
        '
        'btnPascaBayar
        '
        Me.btnPascaBayar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPascaBayar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPascaBayar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPascaBayar.FlatAppearance.BorderSize = 2
        Me.btnPascaBayar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPascaBayar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPascaBayar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPascaBayar.Location = New System.Drawing.Point(6, 87)
        Me.btnPascaBayar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPascaBayar.Name = "btnPascaBayar"
        Me.btnPascaBayar.Size = New System.Drawing.Size(114, 30)
        Me.btnPascaBayar.TabIndex = 268
        Me.btnPascaBayar.Text = "Pascabayar"
        Me.btnPascaBayar.UseVisualStyleBackColor = True
        '
        'btnPrabayar
        '
        Me.btnPrabayar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrabayar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrabayar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrabayar.FlatAppearance.BorderSize = 2
        Me.btnPrabayar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrabayar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrabayar.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrabayar.Location = New System.Drawing.Point(7, 53)
        Me.btnPrabayar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPrabayar.Name = "btnPrabayar"
        Me.btnPrabayar.Size = New System.Drawing.Size(113, 30)
        Me.btnPrabayar.TabIndex = 267
        Me.btnPrabayar.Text = "Prabayar"
        Me.btnPrabayar.UseVisualStyleBackColor = True
        '
        'btnListTransaksi
        '
        Me.btnListTransaksi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListTransaksi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnListTransaksi.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnListTransaksi.FlatAppearance.BorderSize = 2
        Me.btnListTransaksi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnListTransaksi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListTransaksi.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListTransaksi.Location = New System.Drawing.Point(6, 563)
        Me.btnListTransaksi.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnListTransaksi.Name = "btnListTransaksi"
        Me.btnListTransaksi.Size = New System.Drawing.Size(377, 34)
        Me.btnListTransaksi.TabIndex = 266
        Me.btnListTransaksi.Text = "Daftar Transaksi"
        Me.btnListTransaksi.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 247)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 21)
        Me.Label2.TabIndex = 264
        Me.Label2.Text = "Cara Bayar"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCaraBayar
        '
        Me.cboCaraBayar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCaraBayar.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCaraBayar.FormattingEnabled = True
        Me.cboCaraBayar.Items.AddRange(New Object() {"Pulsa/Data", "PLN Prepaid", "EToll", "====================", "PLN Pasca Bayar", "Telkom Speedy dan Telkom PSTN", "BPJS Kesehatan", "Multi Finance (NON ADIRA)", "TV Berlangganan (Non Telkom Vision)", "Telkom Vision", "Telepon Pascabayar", "Internet (non Telkom Speedy and Telkom PSTN)"})
        Me.cboCaraBayar.Location = New System.Drawing.Point(192, 245)
        Me.cboCaraBayar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboCaraBayar.Name = "cboCaraBayar"
        Me.cboCaraBayar.Size = New System.Drawing.Size(191, 27)
        Me.cboCaraBayar.TabIndex = 263
        '
        'txtHPP
        '
        Me.txtHPP.BackColor = System.Drawing.Color.Black
        Me.txtHPP.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHPP.ForeColor = System.Drawing.Color.White
        Me.txtHPP.Location = New System.Drawing.Point(192, 213)
        Me.txtHPP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHPP.Name = "txtHPP"
        Me.txtHPP.Size = New System.Drawing.Size(141, 27)
        Me.txtHPP.TabIndex = 262
        Me.txtHPP.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(87, 213)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 21)
        Me.Label1.TabIndex = 261
        Me.Label1.Text = "Harga"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHarga
        '
        Me.txtHarga.BackColor = System.Drawing.Color.Black
        Me.txtHarga.Enabled = False
        Me.txtHarga.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga.ForeColor = System.Drawing.Color.White
        Me.txtHarga.Location = New System.Drawing.Point(192, 213)
        Me.txtHarga.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.Size = New System.Drawing.Size(141, 27)
        Me.txtHarga.TabIndex = 260
        Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnNewReff_ID_Postpaid
        '
        Me.btnNewReff_ID_Postpaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewReff_ID_Postpaid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewReff_ID_Postpaid.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID_Postpaid.FlatAppearance.BorderSize = 2
        Me.btnNewReff_ID_Postpaid.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID_Postpaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewReff_ID_Postpaid.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewReff_ID_Postpaid.Image = CType(resources.GetObject("btnNewReff_ID_Postpaid.Image"), System.Drawing.Image)
        Me.btnNewReff_ID_Postpaid.Location = New System.Drawing.Point(203, 604)
        Me.btnNewReff_ID_Postpaid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnNewReff_ID_Postpaid.Name = "btnNewReff_ID_Postpaid"
        Me.btnNewReff_ID_Postpaid.Size = New System.Drawing.Size(42, 27)
        Me.btnNewReff_ID_Postpaid.TabIndex = 259
        Me.btnNewReff_ID_Postpaid.UseVisualStyleBackColor = True
        '
        'btnNewReff_ID
        '
        Me.btnNewReff_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewReff_ID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewReff_ID.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID.FlatAppearance.BorderSize = 2
        Me.btnNewReff_ID.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNewReff_ID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewReff_ID.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewReff_ID.Image = CType(resources.GetObject("btnNewReff_ID.Image"), System.Drawing.Image)
        Me.btnNewReff_ID.Location = New System.Drawing.Point(142, 605)
        Me.btnNewReff_ID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnNewReff_ID.Name = "btnNewReff_ID"
        Me.btnNewReff_ID.Size = New System.Drawing.Size(42, 27)
        Me.btnNewReff_ID.TabIndex = 258
        Me.btnNewReff_ID.UseVisualStyleBackColor = True
        '
        'btnReload
        '
        Me.btnReload.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReload.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnReload.FlatAppearance.BorderSize = 2
        Me.btnReload.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.btnReload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReload.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReload.Location = New System.Drawing.Point(283, 15)
        Me.btnReload.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Size = New System.Drawing.Size(100, 28)
        Me.btnReload.TabIndex = 256
        Me.btnReload.Text = "Reload"
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'btnWebAPI
        '
        Me.btnWebAPI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWebAPI.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnWebAPI.FlatAppearance.BorderSize = 2
        Me.btnWebAPI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.btnWebAPI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWebAPI.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWebAPI.Location = New System.Drawing.Point(168, 15)
        Me.btnWebAPI.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnWebAPI.Name = "btnWebAPI"
        Me.btnWebAPI.Size = New System.Drawing.Size(107, 28)
        Me.btnWebAPI.TabIndex = 23
        Me.btnWebAPI.Text = "Login API"
        Me.btnWebAPI.UseVisualStyleBackColor = True
        '
        'btnOpenWeb
        '
        Me.btnOpenWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenWeb.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btnOpenWeb.FlatAppearance.BorderSize = 2
        Me.btnOpenWeb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.btnOpenWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenWeb.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenWeb.Location = New System.Drawing.Point(7, 15)
        Me.btnOpenWeb.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOpenWeb.Name = "btnOpenWeb"
        Me.btnOpenWeb.Size = New System.Drawing.Size(153, 28)
        Me.btnOpenWeb.TabIndex = 17
        Me.btnOpenWeb.Text = "MobilePulsa.com"
        Me.btnOpenWeb.UseVisualStyleBackColor = True
        '
        'cboTipe
        '
        Me.cboTipe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipe.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTipe.FormattingEnabled = True
        Me.cboTipe.Items.AddRange(New Object() {"Pulsa/Data", "PLN Prepaid", "Mandiri E-Toll"})
        Me.cboTipe.Location = New System.Drawing.Point(7, 127)
        Me.cboTipe.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboTipe.Name = "cboTipe"
        Me.cboTipe.Size = New System.Drawing.Size(376, 27)
        Me.cboTipe.TabIndex = 13
        '
        'btnCheckBalance
        '
        Me.btnCheckBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckBalance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheckBalance.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCheckBalance.FlatAppearance.BorderSize = 2
        Me.btnCheckBalance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCheckBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheckBalance.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckBalance.Location = New System.Drawing.Point(214, 293)
        Me.btnCheckBalance.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCheckBalance.Name = "btnCheckBalance"
        Me.btnCheckBalance.Size = New System.Drawing.Size(169, 42)
        Me.btnCheckBalance.TabIndex = 0
        Me.btnCheckBalance.Text = "Check Balance"
        Me.btnCheckBalance.UseVisualStyleBackColor = True
        '
        'btnPay
        '
        Me.btnPay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPay.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPay.FlatAppearance.BorderSize = 2
        Me.btnPay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPay.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPay.Location = New System.Drawing.Point(164, 345)
        Me.btnPay.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(220, 34)
        Me.btnPay.TabIndex = 19
        Me.btnPay.Text = "Bayar/Cek Status Postpaid"
        Me.btnPay.UseVisualStyleBackColor = True
        '
        'btnPriceList
        '
        Me.btnPriceList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPriceList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPriceList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPriceList.FlatAppearance.BorderSize = 2
        Me.btnPriceList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPriceList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPriceList.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPriceList.Image = CType(resources.GetObject("btnPriceList.Image"), System.Drawing.Image)
        Me.btnPriceList.Location = New System.Drawing.Point(341, 180)
        Me.btnPriceList.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPriceList.Name = "btnPriceList"
        Me.btnPriceList.Size = New System.Drawing.Size(42, 28)
        Me.btnPriceList.TabIndex = 2
        Me.btnPriceList.UseVisualStyleBackColor = True
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(7, 159)
        Me.lblPhone.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(191, 21)
        Me.lblPhone.TabIndex = 16
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTopup
        '
        Me.btnTopup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTopup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTopup.FlatAppearance.BorderSize = 2
        Me.btnTopup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTopup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopup.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTopup.Location = New System.Drawing.Point(7, 293)
        Me.btnTopup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTopup.Name = "btnTopup"
        Me.btnTopup.Size = New System.Drawing.Size(199, 42)
        Me.btnTopup.TabIndex = 6
        Me.btnTopup.Text = "Beli"
        Me.btnTopup.UseVisualStyleBackColor = True
        '
        'lblKodePulsa
        '
        Me.lblKodePulsa.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKodePulsa.Location = New System.Drawing.Point(197, 159)
        Me.lblKodePulsa.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblKodePulsa.Name = "lblKodePulsa"
        Me.lblKodePulsa.Size = New System.Drawing.Size(136, 21)
        Me.lblKodePulsa.TabIndex = 15
        Me.lblKodePulsa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCek
        '
        Me.btnCek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCek.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCek.FlatAppearance.BorderSize = 2
        Me.btnCek.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCek.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCek.Location = New System.Drawing.Point(7, 345)
        Me.btnCek.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCek.Name = "btnCek"
        Me.btnCek.Size = New System.Drawing.Size(149, 34)
        Me.btnCek.TabIndex = 9
        Me.btnCek.Text = "Cek Status Prepaid"
        Me.btnCek.UseVisualStyleBackColor = True
        '
        'txtNumber
        '
        Me.txtNumber.BackColor = System.Drawing.Color.Black
        Me.txtNumber.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumber.ForeColor = System.Drawing.Color.White
        Me.txtNumber.Location = New System.Drawing.Point(7, 181)
        Me.txtNumber.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(177, 27)
        Me.txtNumber.TabIndex = 10
        '
        'txtKodePulsa
        '
        Me.txtKodePulsa.BackColor = System.Drawing.Color.Black
        Me.txtKodePulsa.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodePulsa.ForeColor = System.Drawing.Color.White
        Me.txtKodePulsa.Location = New System.Drawing.Point(192, 181)
        Me.txtKodePulsa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtKodePulsa.Name = "txtKodePulsa"
        Me.txtKodePulsa.Size = New System.Drawing.Size(141, 27)
        Me.txtKodePulsa.TabIndex = 11
        '
        'txtReff_ID
        '
        Me.txtReff_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtReff_ID.Enabled = False
        Me.txtReff_ID.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReff_ID.Location = New System.Drawing.Point(6, 605)
        Me.txtReff_ID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtReff_ID.Name = "txtReff_ID"
        Me.txtReff_ID.Size = New System.Drawing.Size(130, 27)
        Me.txtReff_ID.TabIndex = 8
        Me.txtReff_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReff_ID_Postpaid
        '
        Me.txtReff_ID_Postpaid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReff_ID_Postpaid.Enabled = False
        Me.txtReff_ID_Postpaid.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReff_ID_Postpaid.Location = New System.Drawing.Point(253, 605)
        Me.txtReff_ID_Postpaid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtReff_ID_Postpaid.Name = "txtReff_ID_Postpaid"
        Me.txtReff_ID_Postpaid.Size = New System.Drawing.Size(130, 27)
        Me.txtReff_ID_Postpaid.TabIndex = 20
        Me.txtReff_ID_Postpaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RTBResponse
        '
        Me.RTBResponse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBResponse.BackColor = System.Drawing.Color.Black
        Me.RTBResponse.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTBResponse.ForeColor = System.Drawing.Color.White
        Me.RTBResponse.Location = New System.Drawing.Point(4, 383)
        Me.RTBResponse.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RTBResponse.Name = "RTBResponse"
        Me.RTBResponse.Size = New System.Drawing.Size(381, 175)
        Me.RTBResponse.TabIndex = 3
        Me.RTBResponse.TabStop = False
        Me.RTBResponse.Text = ""
        '
        'TimerCekStatus
        '
        Me.TimerCekStatus.Interval = 2000
        '
        'PanelTBS
        '
        Me.PanelTBS.AutoSize = True
        Me.PanelTBS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanelTBS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTBS.Controls.Add(Me.Label13)
        Me.PanelTBS.Controls.Add(Me.txtSaldo)
        Me.PanelTBS.Controls.Add(Me.Label20)
        Me.PanelTBS.Controls.Add(Me.GroupBox)
        Me.PanelTBS.Controls.Add(Me.txtSaldo_Lalu)
        Me.PanelTBS.Controls.Add(Me.Label17)
        Me.PanelTBS.Controls.Add(Me.btnCari)
        Me.PanelTBS.Controls.Add(Me.txtNo_Rek)
        Me.PanelTBS.Controls.Add(Me.Label3)
        Me.PanelTBS.Location = New System.Drawing.Point(413, 12)
        Me.PanelTBS.Name = "PanelTBS"
        Me.PanelTBS.Size = New System.Drawing.Size(331, 639)
        Me.PanelTBS.TabIndex = 265
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(329, 80)
        Me.Label13.TabIndex = 265
        Me.Label13.Text = "INFORMASI" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TABUNGAN"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSaldo
        '
        Me.txtSaldo.Enabled = False
        Me.txtSaldo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldo.Location = New System.Drawing.Point(116, 164)
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.Size = New System.Drawing.Size(170, 25)
        Me.txtSaldo.TabIndex = 218
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label20.Location = New System.Drawing.Point(12, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 17)
        Me.Label20.TabIndex = 219
        Me.Label20.Text = "Saldo"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Label18)
        Me.GroupBox.Controls.Add(Me.txtNo_Trx)
        Me.GroupBox.Controls.Add(Me.txtSex)
        Me.GroupBox.Controls.Add(Me.txtNo_Identitas)
        Me.GroupBox.Controls.Add(Me.Label10)
        Me.GroupBox.Controls.Add(Me.txtAgama)
        Me.GroupBox.Controls.Add(Me.Label4)
        Me.GroupBox.Controls.Add(Me.txtTanggal_L)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.txtPhone)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.txtPekerjaan)
        Me.GroupBox.Controls.Add(Me.Label5)
        Me.GroupBox.Controls.Add(Me.txtProv)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.txtKota)
        Me.GroupBox.Controls.Add(Me.Label9)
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
        Me.GroupBox.Location = New System.Drawing.Point(6, 196)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(320, 438)
        Me.GroupBox.TabIndex = 217
        Me.GroupBox.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label18.Location = New System.Drawing.Point(12, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 17)
        Me.Label18.TabIndex = 172
        Me.Label18.Text = "No. Transaksi"
        '
        'txtNo_Trx
        '
        Me.txtNo_Trx.Enabled = False
        Me.txtNo_Trx.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Trx.Location = New System.Drawing.Point(110, 19)
        Me.txtNo_Trx.Name = "txtNo_Trx"
        Me.txtNo_Trx.Size = New System.Drawing.Size(170, 25)
        Me.txtNo_Trx.TabIndex = 171
        '
        'txtSex
        '
        Me.txtSex.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSex.Location = New System.Drawing.Point(110, 402)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(101, 25)
        Me.txtSex.TabIndex = 170
        '
        'txtNo_Identitas
        '
        Me.txtNo_Identitas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Identitas.Location = New System.Drawing.Point(110, 90)
        Me.txtNo_Identitas.Name = "txtNo_Identitas"
        Me.txtNo_Identitas.Size = New System.Drawing.Size(151, 25)
        Me.txtNo_Identitas.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(12, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 17)
        Me.Label10.TabIndex = 169
        Me.Label10.Text = "No KTP/SIM"
        '
        'txtAgama
        '
        Me.txtAgama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAgama.Location = New System.Drawing.Point(110, 371)
        Me.txtAgama.Name = "txtAgama"
        Me.txtAgama.Size = New System.Drawing.Size(151, 25)
        Me.txtAgama.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(12, 374)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 17)
        Me.Label4.TabIndex = 167
        Me.Label4.Text = "Agama"
        '
        'txtTanggal_L
        '
        Me.txtTanggal_L.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanggal_L.Location = New System.Drawing.Point(110, 340)
        Me.txtTanggal_L.Mask = "0000/00/00"
        Me.txtTanggal_L.Name = "txtTanggal_L"
        Me.txtTanggal_L.Size = New System.Drawing.Size(84, 25)
        Me.txtTanggal_L.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(12, 405)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 17)
        Me.Label8.TabIndex = 163
        Me.Label8.Text = "Sex"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPhone.Location = New System.Drawing.Point(110, 276)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(151, 25)
        Me.txtPhone.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(12, 279)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 161
        Me.Label7.Text = "Telephone"
        '
        'txtPekerjaan
        '
        Me.txtPekerjaan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPekerjaan.Location = New System.Drawing.Point(110, 245)
        Me.txtPekerjaan.Name = "txtPekerjaan"
        Me.txtPekerjaan.Size = New System.Drawing.Size(151, 25)
        Me.txtPekerjaan.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(12, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 17)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Pekerjaan"
        '
        'txtProv
        '
        Me.txtProv.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtProv.Location = New System.Drawing.Point(110, 214)
        Me.txtProv.Name = "txtProv"
        Me.txtProv.Size = New System.Drawing.Size(151, 25)
        Me.txtProv.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(12, 217)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 17)
        Me.Label6.TabIndex = 157
        Me.Label6.Text = "Provinsi"
        '
        'txtKota
        '
        Me.txtKota.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKota.Location = New System.Drawing.Point(110, 183)
        Me.txtKota.Name = "txtKota"
        Me.txtKota.Size = New System.Drawing.Size(151, 25)
        Me.txtKota.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(12, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 17)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "Kota"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(12, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 17)
        Me.Label11.TabIndex = 149
        Me.Label11.Text = "Tanggal Lahir"
        '
        'txtTempat_L
        '
        Me.txtTempat_L.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTempat_L.Location = New System.Drawing.Point(110, 307)
        Me.txtTempat_L.Name = "txtTempat_L"
        Me.txtTempat_L.Size = New System.Drawing.Size(151, 25)
        Me.txtTempat_L.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(12, 310)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 17)
        Me.Label12.TabIndex = 147
        Me.Label12.Text = "Tempat Lahir"
        '
        'txtAlamat
        '
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamat.Location = New System.Drawing.Point(110, 152)
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(207, 25)
        Me.txtAlamat.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(12, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 17)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "Alamat"
        '
        'txtNama
        '
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(110, 121)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(207, 25)
        Me.txtNama.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(12, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 17)
        Me.Label15.TabIndex = 143
        Me.Label15.Text = "Nama"
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_ID.Location = New System.Drawing.Point(110, 59)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(151, 25)
        Me.txtNo_ID.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(12, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 17)
        Me.Label16.TabIndex = 141
        Me.Label16.Text = "ID Nasabah"
        '
        'txtSaldo_Lalu
        '
        Me.txtSaldo_Lalu.Enabled = False
        Me.txtSaldo_Lalu.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSaldo_Lalu.Location = New System.Drawing.Point(116, 133)
        Me.txtSaldo_Lalu.Name = "txtSaldo_Lalu"
        Me.txtSaldo_Lalu.Size = New System.Drawing.Size(170, 25)
        Me.txtSaldo_Lalu.TabIndex = 215
        Me.txtSaldo_Lalu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label17.Location = New System.Drawing.Point(12, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 17)
        Me.Label17.TabIndex = 216
        Me.Label17.Text = "Saldo Lalu"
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
        Me.btnCari.Location = New System.Drawing.Point(226, 102)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(60, 25)
        Me.btnCari.TabIndex = 214
        Me.btnCari.Text = "Cari"
        Me.btnCari.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Rek.Location = New System.Drawing.Point(116, 102)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(104, 25)
        Me.txtNo_Rek.TabIndex = 212
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(12, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 17)
        Me.Label3.TabIndex = 213
        Me.Label3.Text = "No. Rekening"
        '
        'MoPul
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(754, 667)
        Me.Controls.Add(Me.PanelTBS)
        Me.Controls.Add(Me.grpMoPul)
        Me.Name = "MoPul"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PPOB"
        Me.grpMoPul.ResumeLayout(False)
        Me.grpMoPul.PerformLayout()
        Me.PanelTBS.ResumeLayout(False)
        Me.PanelTBS.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected Friend WithEvents grpMoPul As System.Windows.Forms.GroupBox
    Friend WithEvents btnNewReff_ID_Postpaid As System.Windows.Forms.Button
    Friend WithEvents btnNewReff_ID As System.Windows.Forms.Button
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents btnWebAPI As System.Windows.Forms.Button
    Friend WithEvents btnOpenWeb As System.Windows.Forms.Button
    Friend WithEvents cboTipe As System.Windows.Forms.ComboBox
    Friend WithEvents btnCheckBalance As System.Windows.Forms.Button
    Friend WithEvents btnPay As System.Windows.Forms.Button
    Friend WithEvents btnPriceList As System.Windows.Forms.Button
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents btnTopup As System.Windows.Forms.Button
    Friend WithEvents lblKodePulsa As System.Windows.Forms.Label
    Friend WithEvents btnCek As System.Windows.Forms.Button
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtKodePulsa As System.Windows.Forms.TextBox
    Friend WithEvents txtReff_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtReff_ID_Postpaid As System.Windows.Forms.TextBox
    Friend WithEvents RTBResponse As System.Windows.Forms.RichTextBox
    Friend WithEvents TimerCekStatus As System.Windows.Forms.Timer
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHPP As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCaraBayar As System.Windows.Forms.ComboBox
    Friend WithEvents PanelTBS As System.Windows.Forms.Panel
    Friend WithEvents txtSaldo_Lalu As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents txtSex As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Identitas As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAgama As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTanggal_L As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPekerjaan As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProv As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtKota As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTempat_L As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSaldo As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Trx As System.Windows.Forms.TextBox
    Friend WithEvents btnListTransaksi As Button
    Friend WithEvents btnPrabayar As Button
    Friend WithEvents btnPascaBayar As Button
    Friend WithEvents btnPDAM As Button
End Class
