Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabMain = New System.Windows.Forms.TabPage()
        Me.txtTBS_SMS_Min = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btnFSMS = New System.Windows.Forms.Button()
        Me.chkBankSampah = New System.Windows.Forms.CheckBox()
        Me.chkSMS = New System.Windows.Forms.CheckBox()
        Me.chkAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.txtSMS_Port = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkPusat = New System.Windows.Forms.CheckBox()
        Me.txtIDKomputer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKodeCabang = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkAutoNum = New System.Windows.Forms.CheckBox()
        Me.cboLayout = New System.Windows.Forms.ComboBox()
        Me.btnOpen3 = New System.Windows.Forms.Button()
        Me.txtBackImage = New System.Windows.Forms.TextBox()
        Me.cboDataAwal = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnOpen2 = New System.Windows.Forms.Button()
        Me.chkPrint = New System.Windows.Forms.CheckBox()
        Me.txtBackup = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.cboPembulatan = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Tab_Piutang = New System.Windows.Forms.TabPage()
        Me.txtPB_Otorisasi = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cboAngsur = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtPBToleransi = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPBBT = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPBBM = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPBDenda = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.KRK = New System.Windows.Forms.TabPage()
        Me.txtKRK_Otorisasi = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtKRK_Adm = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtKRK_Pajak = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.label = New System.Windows.Forms.Label()
        Me.txtKRK_Bunga_Giro = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtKRK_Bunga = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Tab_TBS = New System.Windows.Forms.TabPage()
        Me.btnBungaBertingkat = New System.Windows.Forms.Button()
        Me.txtTBS_Otorisasi = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtTBS_Splited = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtTBS_Pajak = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtTBS_Pajak_Min = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtTbs_Administrasi = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTBS_Min_Saldo = New System.Windows.Forms.TextBox()
        Me.txtTBS_Min_Bunga = New System.Windows.Forms.TextBox()
        Me.txtTBS_Bunga = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Tab_Dep = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtTBJ_Pajak_Min = New System.Windows.Forms.TextBox()
        Me.txtTBJ_Otorisasi = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtTBJ_Pajak = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtTBJBunga = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CALDATRO = New System.Windows.Forms.TabPage()
        Me.txtCALDATRO_Otorisasi = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.chkCALDATROPembulatan = New System.Windows.Forms.CheckBox()
        Me.cboCALDATROPerhitunganBunga = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Other = New System.Windows.Forms.TabPage()
        Me.grpSetting = New System.Windows.Forms.GroupBox()
        Me.chkXMPP_Auth = New System.Windows.Forms.CheckBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtJID_Sender = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtJID_Password = New System.Windows.Forms.TextBox()
        Me.txtJID_Reciever = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAgama = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtPekerjaan = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtProvinsi = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtKota = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Passbook = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboESC_Command = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtPBBaris = New System.Windows.Forms.TextBox()
        Me.txtCALDATROBaris = New System.Windows.Forms.TextBox()
        Me.txtTBSBaris = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cboPrinterPassbook = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PPOB = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkAutoCut = New System.Windows.Forms.CheckBox()
        Me.chkAutoStart = New System.Windows.Forms.CheckBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtPulsaUpselling = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtPrinterPPOB_CPL = New System.Windows.Forms.TextBox()
        Me.cboPrinterPPOB = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtPLNUpselling = New System.Windows.Forms.TextBox()
        Me.chkPPOB_DevMode = New System.Windows.Forms.CheckBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.txtPostpaidUpselling = New System.Windows.Forms.TextBox()
        Me.txtMoPulUser = New System.Windows.Forms.TextBox()
        Me.txtMoPulKey = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtBPD_VA = New System.Windows.Forms.TextBox()
        Me.txtBPD_HashKey = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cboMode = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtBPD_TransferLimit = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtBPD_ByAntarBank = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtBPD_ByAntarRek = New System.Windows.Forms.TextBox()
        Me.TabControl.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.Tab_Piutang.SuspendLayout()
        Me.KRK.SuspendLayout()
        Me.Tab_TBS.SuspendLayout()
        Me.Tab_Dep.SuspendLayout()
        Me.CALDATRO.SuspendLayout()
        Me.Other.SuspendLayout()
        Me.grpSetting.SuspendLayout()
        Me.Passbook.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PPOB.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabMain)
        Me.TabControl.Controls.Add(Me.Tab_Piutang)
        Me.TabControl.Controls.Add(Me.KRK)
        Me.TabControl.Controls.Add(Me.Tab_TBS)
        Me.TabControl.Controls.Add(Me.Tab_Dep)
        Me.TabControl.Controls.Add(Me.CALDATRO)
        Me.TabControl.Controls.Add(Me.Other)
        Me.TabControl.Controls.Add(Me.Passbook)
        Me.TabControl.Controls.Add(Me.PPOB)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(735, 417)
        Me.TabControl.TabIndex = 179
        '
        'TabMain
        '
        Me.TabMain.BackColor = System.Drawing.Color.Transparent
        Me.TabMain.Controls.Add(Me.txtTBS_SMS_Min)
        Me.TabMain.Controls.Add(Me.Label54)
        Me.TabMain.Controls.Add(Me.btnFSMS)
        Me.TabMain.Controls.Add(Me.chkBankSampah)
        Me.TabMain.Controls.Add(Me.chkSMS)
        Me.TabMain.Controls.Add(Me.chkAutoUpdate)
        Me.TabMain.Controls.Add(Me.txtSMS_Port)
        Me.TabMain.Controls.Add(Me.Label29)
        Me.TabMain.Controls.Add(Me.chkPusat)
        Me.TabMain.Controls.Add(Me.txtIDKomputer)
        Me.TabMain.Controls.Add(Me.Label3)
        Me.TabMain.Controls.Add(Me.txtKodeCabang)
        Me.TabMain.Controls.Add(Me.Label2)
        Me.TabMain.Controls.Add(Me.chkAutoNum)
        Me.TabMain.Controls.Add(Me.cboLayout)
        Me.TabMain.Controls.Add(Me.btnOpen3)
        Me.TabMain.Controls.Add(Me.txtBackImage)
        Me.TabMain.Controls.Add(Me.cboDataAwal)
        Me.TabMain.Controls.Add(Me.Label11)
        Me.TabMain.Controls.Add(Me.btnOpen2)
        Me.TabMain.Controls.Add(Me.chkPrint)
        Me.TabMain.Controls.Add(Me.txtBackup)
        Me.TabMain.Controls.Add(Me.Label6)
        Me.TabMain.Controls.Add(Me.Label9)
        Me.TabMain.Controls.Add(Me.Label7)
        Me.TabMain.Controls.Add(Me.btnColor)
        Me.TabMain.Controls.Add(Me.cboPembulatan)
        Me.TabMain.Controls.Add(Me.Label31)
        Me.TabMain.Location = New System.Drawing.Point(4, 22)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain.Size = New System.Drawing.Size(727, 391)
        Me.TabMain.TabIndex = 0
        Me.TabMain.Text = "Main Setting"
        Me.TabMain.UseVisualStyleBackColor = True
        '
        'txtTBS_SMS_Min
        '
        Me.txtTBS_SMS_Min.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_SMS_Min.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_SMS_Min.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_SMS_Min.Location = New System.Drawing.Point(395, 311)
        Me.txtTBS_SMS_Min.Name = "txtTBS_SMS_Min"
        Me.txtTBS_SMS_Min.Size = New System.Drawing.Size(89, 23)
        Me.txtTBS_SMS_Min.TabIndex = 233
        Me.txtTBS_SMS_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(111, 311)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(279, 17)
        Me.Label54.TabIndex = 232
        Me.Label54.Text = "Batas Transaksi tabungan yang menerima SMS"
        '
        'btnFSMS
        '
        Me.btnFSMS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFSMS.Location = New System.Drawing.Point(282, 285)
        Me.btnFSMS.Name = "btnFSMS"
        Me.btnFSMS.Size = New System.Drawing.Size(107, 23)
        Me.btnFSMS.TabIndex = 231
        Me.btnFSMS.Text = "Format SMS"
        Me.btnFSMS.UseVisualStyleBackColor = True
        '
        'chkBankSampah
        '
        Me.chkBankSampah.AutoSize = True
        Me.chkBankSampah.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBankSampah.Location = New System.Drawing.Point(478, 6)
        Me.chkBankSampah.Name = "chkBankSampah"
        Me.chkBankSampah.Size = New System.Drawing.Size(98, 19)
        Me.chkBankSampah.TabIndex = 229
        Me.chkBankSampah.Text = "Bank Sampah"
        Me.chkBankSampah.UseVisualStyleBackColor = True
        '
        'chkSMS
        '
        Me.chkSMS.AutoSize = True
        Me.chkSMS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSMS.Location = New System.Drawing.Point(114, 289)
        Me.chkSMS.Name = "chkSMS"
        Me.chkSMS.Size = New System.Drawing.Size(160, 19)
        Me.chkSMS.TabIndex = 228
        Me.chkSMS.Text = "Kirim SMS Bukti Transaksi"
        Me.chkSMS.UseVisualStyleBackColor = True
        '
        'chkAutoUpdate
        '
        Me.chkAutoUpdate.AutoSize = True
        Me.chkAutoUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoUpdate.Location = New System.Drawing.Point(114, 264)
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.Size = New System.Drawing.Size(137, 19)
        Me.chkAutoUpdate.TabIndex = 225
        Me.chkAutoUpdate.Text = "Auto Update Aplikasi"
        Me.chkAutoUpdate.UseVisualStyleBackColor = True
        '
        'txtSMS_Port
        '
        Me.txtSMS_Port.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMS_Port.Location = New System.Drawing.Point(114, 382)
        Me.txtSMS_Port.Name = "txtSMS_Port"
        Me.txtSMS_Port.Size = New System.Drawing.Size(107, 25)
        Me.txtSMS_Port.TabIndex = 224
        Me.txtSMS_Port.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 387)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 15)
        Me.Label29.TabIndex = 223
        Me.Label29.Text = "SMS Port"
        Me.Label29.Visible = False
        '
        'chkPusat
        '
        Me.chkPusat.AutoSize = True
        Me.chkPusat.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPusat.Location = New System.Drawing.Point(165, 60)
        Me.chkPusat.Name = "chkPusat"
        Me.chkPusat.Size = New System.Drawing.Size(90, 19)
        Me.chkPusat.TabIndex = 222
        Me.chkPusat.Text = "Server Pusat"
        Me.chkPusat.UseVisualStyleBackColor = True
        '
        'txtIDKomputer
        '
        Me.txtIDKomputer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDKomputer.Location = New System.Drawing.Point(114, 86)
        Me.txtIDKomputer.MaxLength = 1
        Me.txtIDKomputer.Name = "txtIDKomputer"
        Me.txtIDKomputer.Size = New System.Drawing.Size(45, 25)
        Me.txtIDKomputer.TabIndex = 221
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 15)
        Me.Label3.TabIndex = 220
        Me.Label3.Text = "ID Komputer"
        '
        'txtKodeCabang
        '
        Me.txtKodeCabang.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKodeCabang.Location = New System.Drawing.Point(114, 56)
        Me.txtKodeCabang.MaxLength = 1
        Me.txtKodeCabang.Name = "txtKodeCabang"
        Me.txtKodeCabang.Size = New System.Drawing.Size(45, 25)
        Me.txtKodeCabang.TabIndex = 219
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 15)
        Me.Label2.TabIndex = 218
        Me.Label2.Text = "Kode Cabang"
        '
        'chkAutoNum
        '
        Me.chkAutoNum.AutoSize = True
        Me.chkAutoNum.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoNum.Location = New System.Drawing.Point(114, 31)
        Me.chkAutoNum.Name = "chkAutoNum"
        Me.chkAutoNum.Size = New System.Drawing.Size(178, 19)
        Me.chkAutoNum.TabIndex = 217
        Me.chkAutoNum.Text = "Auto Number Pada Transaksi"
        Me.chkAutoNum.UseVisualStyleBackColor = True
        '
        'cboLayout
        '
        Me.cboLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLayout.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLayout.FormattingEnabled = True
        Me.cboLayout.Location = New System.Drawing.Point(342, 172)
        Me.cboLayout.Name = "cboLayout"
        Me.cboLayout.Size = New System.Drawing.Size(72, 23)
        Me.cboLayout.TabIndex = 216
        '
        'btnOpen3
        '
        Me.btnOpen3.Location = New System.Drawing.Point(306, 172)
        Me.btnOpen3.Name = "btnOpen3"
        Me.btnOpen3.Size = New System.Drawing.Size(30, 25)
        Me.btnOpen3.TabIndex = 215
        Me.btnOpen3.Text = "..."
        Me.btnOpen3.UseVisualStyleBackColor = True
        '
        'txtBackImage
        '
        Me.txtBackImage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackImage.Location = New System.Drawing.Point(114, 173)
        Me.txtBackImage.Name = "txtBackImage"
        Me.txtBackImage.Size = New System.Drawing.Size(186, 25)
        Me.txtBackImage.TabIndex = 214
        '
        'cboDataAwal
        '
        Me.cboDataAwal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataAwal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataAwal.FormattingEnabled = True
        Me.cboDataAwal.Location = New System.Drawing.Point(114, 235)
        Me.cboDataAwal.Name = "cboDataAwal"
        Me.cboDataAwal.Size = New System.Drawing.Size(186, 23)
        Me.cboDataAwal.TabIndex = 206
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 235)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 17)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "Status Data Awal"
        '
        'btnOpen2
        '
        Me.btnOpen2.Location = New System.Drawing.Point(369, 204)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(45, 25)
        Me.btnOpen2.TabIndex = 202
        Me.btnOpen2.Text = "..."
        Me.btnOpen2.UseVisualStyleBackColor = True
        '
        'chkPrint
        '
        Me.chkPrint.AutoSize = True
        Me.chkPrint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrint.Location = New System.Drawing.Point(114, 6)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(80, 19)
        Me.chkPrint.TabIndex = 178
        Me.chkPrint.Text = "Auto Print"
        Me.chkPrint.UseVisualStyleBackColor = True
        '
        'txtBackup
        '
        Me.txtBackup.BackColor = System.Drawing.SystemColors.Window
        Me.txtBackup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackup.Location = New System.Drawing.Point(114, 204)
        Me.txtBackup.Name = "txtBackup"
        Me.txtBackup.Size = New System.Drawing.Size(249, 25)
        Me.txtBackup.TabIndex = 201
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 207)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 17)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "Backup Location"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 15)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "Background"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 15)
        Me.Label7.TabIndex = 170
        Me.Label7.Text = "Warna Latar"
        '
        'btnColor
        '
        Me.btnColor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColor.Location = New System.Drawing.Point(114, 146)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(107, 23)
        Me.btnColor.TabIndex = 172
        Me.btnColor.Text = "Atur Warna Form"
        Me.btnColor.UseVisualStyleBackColor = True
        '
        'cboPembulatan
        '
        Me.cboPembulatan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPembulatan.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPembulatan.FormattingEnabled = True
        Me.cboPembulatan.Location = New System.Drawing.Point(114, 117)
        Me.cboPembulatan.Name = "cboPembulatan"
        Me.cboPembulatan.Size = New System.Drawing.Size(107, 23)
        Me.cboPembulatan.TabIndex = 227
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 118)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 17)
        Me.Label31.TabIndex = 226
        Me.Label31.Text = "Pembulatan"
        '
        'Tab_Piutang
        '
        Me.Tab_Piutang.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Piutang.Controls.Add(Me.txtPB_Otorisasi)
        Me.Tab_Piutang.Controls.Add(Me.Label56)
        Me.Tab_Piutang.Controls.Add(Me.cboAngsur)
        Me.Tab_Piutang.Controls.Add(Me.Label5)
        Me.Tab_Piutang.Controls.Add(Me.Label23)
        Me.Tab_Piutang.Controls.Add(Me.txtPBToleransi)
        Me.Tab_Piutang.Controls.Add(Me.Label24)
        Me.Tab_Piutang.Controls.Add(Me.Label21)
        Me.Tab_Piutang.Controls.Add(Me.txtPBBT)
        Me.Tab_Piutang.Controls.Add(Me.Label22)
        Me.Tab_Piutang.Controls.Add(Me.Label19)
        Me.Tab_Piutang.Controls.Add(Me.txtPBBM)
        Me.Tab_Piutang.Controls.Add(Me.Label20)
        Me.Tab_Piutang.Controls.Add(Me.txtPBDenda)
        Me.Tab_Piutang.Controls.Add(Me.Label17)
        Me.Tab_Piutang.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Piutang.Name = "Tab_Piutang"
        Me.Tab_Piutang.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Piutang.Size = New System.Drawing.Size(727, 391)
        Me.Tab_Piutang.TabIndex = 1
        Me.Tab_Piutang.Text = "Kredit"
        Me.Tab_Piutang.UseVisualStyleBackColor = True
        '
        'txtPB_Otorisasi
        '
        Me.txtPB_Otorisasi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPB_Otorisasi.BackColor = System.Drawing.SystemColors.Window
        Me.txtPB_Otorisasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPB_Otorisasi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPB_Otorisasi.Location = New System.Drawing.Point(164, 137)
        Me.txtPB_Otorisasi.Name = "txtPB_Otorisasi"
        Me.txtPB_Otorisasi.Size = New System.Drawing.Size(333, 23)
        Me.txtPB_Otorisasi.TabIndex = 219
        Me.txtPB_Otorisasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(8, 139)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(143, 15)
        Me.Label56.TabIndex = 218
        Me.Label56.Text = "Otorisasi Pencairan Diatas"
        '
        'cboAngsur
        '
        Me.cboAngsur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAngsur.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAngsur.FormattingEnabled = True
        Me.cboAngsur.Location = New System.Drawing.Point(285, 20)
        Me.cboAngsur.Name = "cboAngsur"
        Me.cboAngsur.Size = New System.Drawing.Size(162, 23)
        Me.cboAngsur.TabIndex = 217
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(252, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 15)
        Me.Label5.TabIndex = 203
        Me.Label5.Text = "% X"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(250, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 15)
        Me.Label23.TabIndex = 200
        Me.Label23.Text = "Hari"
        '
        'txtPBToleransi
        '
        Me.txtPBToleransi.BackColor = System.Drawing.SystemColors.Window
        Me.txtPBToleransi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPBToleransi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPBToleransi.Location = New System.Drawing.Point(164, 49)
        Me.txtPBToleransi.Name = "txtPBToleransi"
        Me.txtPBToleransi.Size = New System.Drawing.Size(82, 23)
        Me.txtPBToleransi.TabIndex = 199
        Me.txtPBToleransi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 15)
        Me.Label24.TabIndex = 198
        Me.Label24.Text = "Toleransi"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(252, 109)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 15)
        Me.Label21.TabIndex = 197
        Me.Label21.Text = "% X Pinjaman"
        '
        'txtPBBT
        '
        Me.txtPBBT.BackColor = System.Drawing.SystemColors.Window
        Me.txtPBBT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPBBT.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPBBT.Location = New System.Drawing.Point(164, 107)
        Me.txtPBBT.Name = "txtPBBT"
        Me.txtPBBT.Size = New System.Drawing.Size(82, 23)
        Me.txtPBBT.TabIndex = 196
        Me.txtPBBT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 15)
        Me.Label22.TabIndex = 195
        Me.Label22.Text = "Bunga Menetap"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(252, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 15)
        Me.Label19.TabIndex = 194
        Me.Label19.Text = "% X Saldo"
        '
        'txtPBBM
        '
        Me.txtPBBM.BackColor = System.Drawing.SystemColors.Window
        Me.txtPBBM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPBBM.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPBBM.Location = New System.Drawing.Point(164, 78)
        Me.txtPBBM.Name = "txtPBBM"
        Me.txtPBBM.Size = New System.Drawing.Size(82, 23)
        Me.txtPBBM.TabIndex = 193
        Me.txtPBBM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 80)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 15)
        Me.Label20.TabIndex = 192
        Me.Label20.Text = "Bunga Menurun"
        '
        'txtPBDenda
        '
        Me.txtPBDenda.BackColor = System.Drawing.SystemColors.Window
        Me.txtPBDenda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPBDenda.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPBDenda.Location = New System.Drawing.Point(164, 20)
        Me.txtPBDenda.Name = "txtPBDenda"
        Me.txtPBDenda.Size = New System.Drawing.Size(82, 23)
        Me.txtPBDenda.TabIndex = 190
        Me.txtPBDenda.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 23)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 15)
        Me.Label17.TabIndex = 189
        Me.Label17.Text = "Denda"
        '
        'KRK
        '
        Me.KRK.Controls.Add(Me.txtKRK_Otorisasi)
        Me.KRK.Controls.Add(Me.Label55)
        Me.KRK.Controls.Add(Me.Label38)
        Me.KRK.Controls.Add(Me.txtKRK_Adm)
        Me.KRK.Controls.Add(Me.Label39)
        Me.KRK.Controls.Add(Me.Label100)
        Me.KRK.Controls.Add(Me.txtKRK_Pajak)
        Me.KRK.Controls.Add(Me.Label37)
        Me.KRK.Controls.Add(Me.label)
        Me.KRK.Controls.Add(Me.txtKRK_Bunga_Giro)
        Me.KRK.Controls.Add(Me.Label35)
        Me.KRK.Controls.Add(Me.Label32)
        Me.KRK.Controls.Add(Me.txtKRK_Bunga)
        Me.KRK.Controls.Add(Me.Label33)
        Me.KRK.Location = New System.Drawing.Point(4, 22)
        Me.KRK.Name = "KRK"
        Me.KRK.Padding = New System.Windows.Forms.Padding(3)
        Me.KRK.Size = New System.Drawing.Size(727, 391)
        Me.KRK.TabIndex = 6
        Me.KRK.Text = "Rekening Koran"
        Me.KRK.UseVisualStyleBackColor = True
        '
        'txtKRK_Otorisasi
        '
        Me.txtKRK_Otorisasi.BackColor = System.Drawing.SystemColors.Window
        Me.txtKRK_Otorisasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKRK_Otorisasi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKRK_Otorisasi.Location = New System.Drawing.Point(168, 133)
        Me.txtKRK_Otorisasi.Name = "txtKRK_Otorisasi"
        Me.txtKRK_Otorisasi.Size = New System.Drawing.Size(129, 23)
        Me.txtKRK_Otorisasi.TabIndex = 221
        Me.txtKRK_Otorisasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(15, 135)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(143, 15)
        Me.Label55.TabIndex = 220
        Me.Label55.Text = "Otorisasi Pencairan Diatas"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(256, 107)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(44, 15)
        Me.Label38.TabIndex = 206
        Me.Label38.Text = "Rupiah"
        '
        'txtKRK_Adm
        '
        Me.txtKRK_Adm.BackColor = System.Drawing.SystemColors.Window
        Me.txtKRK_Adm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKRK_Adm.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKRK_Adm.Location = New System.Drawing.Point(168, 104)
        Me.txtKRK_Adm.Name = "txtKRK_Adm"
        Me.txtKRK_Adm.Size = New System.Drawing.Size(82, 23)
        Me.txtKRK_Adm.TabIndex = 205
        Me.txtKRK_Adm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(12, 107)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(119, 15)
        Me.Label39.TabIndex = 204
        Me.Label39.Text = "Administrasi Bulanan"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(256, 78)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(130, 15)
        Me.Label100.TabIndex = 203
        Me.Label100.Text = "% X Jumlah Bunga Giro"
        '
        'txtKRK_Pajak
        '
        Me.txtKRK_Pajak.BackColor = System.Drawing.SystemColors.Window
        Me.txtKRK_Pajak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKRK_Pajak.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKRK_Pajak.Location = New System.Drawing.Point(168, 75)
        Me.txtKRK_Pajak.Name = "txtKRK_Pajak"
        Me.txtKRK_Pajak.Size = New System.Drawing.Size(82, 23)
        Me.txtKRK_Pajak.TabIndex = 202
        Me.txtKRK_Pajak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(12, 78)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 15)
        Me.Label37.TabIndex = 201
        Me.Label37.Text = "Pajak Giro"
        '
        'label
        '
        Me.label.AutoSize = True
        Me.label.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label.Location = New System.Drawing.Point(256, 49)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(214, 15)
        Me.label.TabIndex = 200
        Me.label.Text = "% Per Bulan : /30 X Saldo X Jumlah Hari"
        '
        'txtKRK_Bunga_Giro
        '
        Me.txtKRK_Bunga_Giro.BackColor = System.Drawing.SystemColors.Window
        Me.txtKRK_Bunga_Giro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKRK_Bunga_Giro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKRK_Bunga_Giro.Location = New System.Drawing.Point(168, 46)
        Me.txtKRK_Bunga_Giro.Name = "txtKRK_Bunga_Giro"
        Me.txtKRK_Bunga_Giro.Size = New System.Drawing.Size(82, 23)
        Me.txtKRK_Bunga_Giro.TabIndex = 199
        Me.txtKRK_Bunga_Giro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(12, 49)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(66, 15)
        Me.Label35.TabIndex = 198
        Me.Label35.Text = "Bunga Giro"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(256, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(214, 15)
        Me.Label32.TabIndex = 197
        Me.Label32.Text = "% Per Bulan : /30 X Saldo X Jumlah Hari"
        '
        'txtKRK_Bunga
        '
        Me.txtKRK_Bunga.BackColor = System.Drawing.SystemColors.Window
        Me.txtKRK_Bunga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKRK_Bunga.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKRK_Bunga.Location = New System.Drawing.Point(168, 17)
        Me.txtKRK_Bunga.Name = "txtKRK_Bunga"
        Me.txtKRK_Bunga.Size = New System.Drawing.Size(82, 23)
        Me.txtKRK_Bunga.TabIndex = 196
        Me.txtKRK_Bunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(94, 15)
        Me.Label33.TabIndex = 195
        Me.Label33.Text = "Bunga Pinjaman"
        '
        'Tab_TBS
        '
        Me.Tab_TBS.BackColor = System.Drawing.Color.Transparent
        Me.Tab_TBS.Controls.Add(Me.btnBungaBertingkat)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Otorisasi)
        Me.Tab_TBS.Controls.Add(Me.Label57)
        Me.Tab_TBS.Controls.Add(Me.Label51)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Splited)
        Me.Tab_TBS.Controls.Add(Me.Label52)
        Me.Tab_TBS.Controls.Add(Me.Label47)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Pajak)
        Me.Tab_TBS.Controls.Add(Me.Label48)
        Me.Tab_TBS.Controls.Add(Me.Label45)
        Me.Tab_TBS.Controls.Add(Me.Label46)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Pajak_Min)
        Me.Tab_TBS.Controls.Add(Me.Label34)
        Me.Tab_TBS.Controls.Add(Me.Label36)
        Me.Tab_TBS.Controls.Add(Me.txtTbs_Administrasi)
        Me.Tab_TBS.Controls.Add(Me.Label18)
        Me.Tab_TBS.Controls.Add(Me.Label16)
        Me.Tab_TBS.Controls.Add(Me.Label13)
        Me.Tab_TBS.Controls.Add(Me.Label12)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Min_Saldo)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Min_Bunga)
        Me.Tab_TBS.Controls.Add(Me.txtTBS_Bunga)
        Me.Tab_TBS.Controls.Add(Me.Label10)
        Me.Tab_TBS.Controls.Add(Me.Label4)
        Me.Tab_TBS.Location = New System.Drawing.Point(4, 22)
        Me.Tab_TBS.Name = "Tab_TBS"
        Me.Tab_TBS.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_TBS.Size = New System.Drawing.Size(727, 391)
        Me.Tab_TBS.TabIndex = 3
        Me.Tab_TBS.Text = "Tabungan"
        Me.Tab_TBS.UseVisualStyleBackColor = True
        '
        'btnBungaBertingkat
        '
        Me.btnBungaBertingkat.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBungaBertingkat.Location = New System.Drawing.Point(411, 8)
        Me.btnBungaBertingkat.Name = "btnBungaBertingkat"
        Me.btnBungaBertingkat.Size = New System.Drawing.Size(122, 23)
        Me.btnBungaBertingkat.TabIndex = 222
        Me.btnBungaBertingkat.Text = "Bunga Bertingkat"
        Me.btnBungaBertingkat.UseVisualStyleBackColor = True
        '
        'txtTBS_Otorisasi
        '
        Me.txtTBS_Otorisasi.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Otorisasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Otorisasi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Otorisasi.Location = New System.Drawing.Point(208, 218)
        Me.txtTBS_Otorisasi.Name = "txtTBS_Otorisasi"
        Me.txtTBS_Otorisasi.Size = New System.Drawing.Size(123, 23)
        Me.txtTBS_Otorisasi.TabIndex = 221
        Me.txtTBS_Otorisasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(8, 220)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(143, 15)
        Me.Label57.TabIndex = 220
        Me.Label57.Text = "Otorisasi Penarikan Diatas"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(290, 41)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(115, 15)
        Me.Label51.TabIndex = 205
        Me.Label51.Text = "% X Saldo Minimum"
        '
        'txtTBS_Splited
        '
        Me.txtTBS_Splited.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Splited.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Splited.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Splited.Location = New System.Drawing.Point(208, 39)
        Me.txtTBS_Splited.Name = "txtTBS_Splited"
        Me.txtTBS_Splited.Size = New System.Drawing.Size(77, 23)
        Me.txtTBS_Splited.TabIndex = 204
        Me.txtTBS_Splited.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 40)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(80, 15)
        Me.Label52.TabIndex = 203
        Me.Label52.Text = "Bunga Splited"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(290, 191)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(64, 15)
        Me.Label47.TabIndex = 202
        Me.Label47.Text = "% X Bunga"
        '
        'txtTBS_Pajak
        '
        Me.txtTBS_Pajak.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Pajak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Pajak.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Pajak.Location = New System.Drawing.Point(208, 189)
        Me.txtTBS_Pajak.Name = "txtTBS_Pajak"
        Me.txtTBS_Pajak.Size = New System.Drawing.Size(77, 23)
        Me.txtTBS_Pajak.TabIndex = 201
        Me.txtTBS_Pajak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 190)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(72, 15)
        Me.Label48.TabIndex = 200
        Me.Label48.Text = "Pajak Bunga"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(178, 163)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 15)
        Me.Label45.TabIndex = 199
        Me.Label45.Text = "Rp."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 163)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(157, 15)
        Me.Label46.TabIndex = 197
        Me.Label46.Text = "Bunga Minimum Kena Pajak"
        '
        'txtTBS_Pajak_Min
        '
        Me.txtTBS_Pajak_Min.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Pajak_Min.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Pajak_Min.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Pajak_Min.Location = New System.Drawing.Point(208, 160)
        Me.txtTBS_Pajak_Min.Name = "txtTBS_Pajak_Min"
        Me.txtTBS_Pajak_Min.Size = New System.Drawing.Size(198, 23)
        Me.txtTBS_Pajak_Min.TabIndex = 198
        Me.txtTBS_Pajak_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(178, 134)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(24, 15)
        Me.Label34.TabIndex = 196
        Me.Label34.Text = "Rp."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(8, 132)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(119, 15)
        Me.Label36.TabIndex = 194
        Me.Label36.Text = "Administrasi Bulanan"
        '
        'txtTbs_Administrasi
        '
        Me.txtTbs_Administrasi.BackColor = System.Drawing.SystemColors.Window
        Me.txtTbs_Administrasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTbs_Administrasi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTbs_Administrasi.Location = New System.Drawing.Point(208, 131)
        Me.txtTbs_Administrasi.Name = "txtTbs_Administrasi"
        Me.txtTbs_Administrasi.Size = New System.Drawing.Size(198, 23)
        Me.txtTbs_Administrasi.TabIndex = 195
        Me.txtTbs_Administrasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(178, 105)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 15)
        Me.Label18.TabIndex = 193
        Me.Label18.Text = "Rp."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(178, 76)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 15)
        Me.Label16.TabIndex = 191
        Me.Label16.Text = "Rp."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(290, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 15)
        Me.Label13.TabIndex = 188
        Me.Label13.Text = "% X Saldo Minimum"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 15)
        Me.Label12.TabIndex = 185
        Me.Label12.Text = "Saldo Minimum Tabungan"
        '
        'txtTBS_Min_Saldo
        '
        Me.txtTBS_Min_Saldo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Min_Saldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Min_Saldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Min_Saldo.Location = New System.Drawing.Point(208, 102)
        Me.txtTBS_Min_Saldo.Name = "txtTBS_Min_Saldo"
        Me.txtTBS_Min_Saldo.Size = New System.Drawing.Size(198, 23)
        Me.txtTBS_Min_Saldo.TabIndex = 186
        Me.txtTBS_Min_Saldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTBS_Min_Bunga
        '
        Me.txtTBS_Min_Bunga.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Min_Bunga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Min_Bunga.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Min_Bunga.Location = New System.Drawing.Point(208, 73)
        Me.txtTBS_Min_Bunga.Name = "txtTBS_Min_Bunga"
        Me.txtTBS_Min_Bunga.Size = New System.Drawing.Size(198, 23)
        Me.txtTBS_Min_Bunga.TabIndex = 182
        Me.txtTBS_Min_Bunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTBS_Bunga
        '
        Me.txtTBS_Bunga.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBS_Bunga.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBS_Bunga.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Bunga.Location = New System.Drawing.Point(208, 10)
        Me.txtTBS_Bunga.Name = "txtTBS_Bunga"
        Me.txtTBS_Bunga.Size = New System.Drawing.Size(77, 23)
        Me.txtTBS_Bunga.TabIndex = 176
        Me.txtTBS_Bunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 15)
        Me.Label10.TabIndex = 181
        Me.Label10.Text = "Saldo Minimum Bunga"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Suku Bunga"
        '
        'Tab_Dep
        '
        Me.Tab_Dep.BackColor = System.Drawing.Color.Transparent
        Me.Tab_Dep.Controls.Add(Me.Label60)
        Me.Tab_Dep.Controls.Add(Me.txtTBJ_Pajak_Min)
        Me.Tab_Dep.Controls.Add(Me.txtTBJ_Otorisasi)
        Me.Tab_Dep.Controls.Add(Me.Label58)
        Me.Tab_Dep.Controls.Add(Me.Label49)
        Me.Tab_Dep.Controls.Add(Me.txtTBJ_Pajak)
        Me.Tab_Dep.Controls.Add(Me.Label50)
        Me.Tab_Dep.Controls.Add(Me.Label25)
        Me.Tab_Dep.Controls.Add(Me.txtTBJBunga)
        Me.Tab_Dep.Controls.Add(Me.Label26)
        Me.Tab_Dep.Location = New System.Drawing.Point(4, 22)
        Me.Tab_Dep.Name = "Tab_Dep"
        Me.Tab_Dep.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Dep.Size = New System.Drawing.Size(727, 391)
        Me.Tab_Dep.TabIndex = 4
        Me.Tab_Dep.Text = "Deposito"
        Me.Tab_Dep.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(8, 72)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(157, 15)
        Me.Label60.TabIndex = 239
        Me.Label60.Text = "Bunga Minimum Kena Pajak"
        '
        'txtTBJ_Pajak_Min
        '
        Me.txtTBJ_Pajak_Min.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBJ_Pajak_Min.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBJ_Pajak_Min.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBJ_Pajak_Min.Location = New System.Drawing.Point(208, 69)
        Me.txtTBJ_Pajak_Min.Name = "txtTBJ_Pajak_Min"
        Me.txtTBJ_Pajak_Min.Size = New System.Drawing.Size(127, 23)
        Me.txtTBJ_Pajak_Min.TabIndex = 240
        Me.txtTBJ_Pajak_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTBJ_Otorisasi
        '
        Me.txtTBJ_Otorisasi.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBJ_Otorisasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTBJ_Otorisasi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBJ_Otorisasi.Location = New System.Drawing.Point(208, 100)
        Me.txtTBJ_Otorisasi.Name = "txtTBJ_Otorisasi"
        Me.txtTBJ_Otorisasi.Size = New System.Drawing.Size(127, 23)
        Me.txtTBJ_Otorisasi.TabIndex = 223
        Me.txtTBJ_Otorisasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(8, 102)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(143, 15)
        Me.Label58.TabIndex = 222
        Me.Label58.Text = "Otorisasi Penarikan Diatas"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(290, 43)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(64, 15)
        Me.Label49.TabIndex = 194
        Me.Label49.Text = "% X Bunga"
        '
        'txtTBJ_Pajak
        '
        Me.txtTBJ_Pajak.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBJ_Pajak.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBJ_Pajak.Location = New System.Drawing.Point(208, 40)
        Me.txtTBJ_Pajak.Name = "txtTBJ_Pajak"
        Me.txtTBJ_Pajak.Size = New System.Drawing.Size(81, 23)
        Me.txtTBJ_Pajak.TabIndex = 193
        Me.txtTBJ_Pajak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(8, 41)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 15)
        Me.Label50.TabIndex = 192
        Me.Label50.Text = "Pajak Bunga"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(290, 14)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 15)
        Me.Label25.TabIndex = 191
        Me.Label25.Text = "% X Simpanan"
        '
        'txtTBJBunga
        '
        Me.txtTBJBunga.BackColor = System.Drawing.SystemColors.Window
        Me.txtTBJBunga.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBJBunga.Location = New System.Drawing.Point(208, 11)
        Me.txtTBJBunga.Name = "txtTBJBunga"
        Me.txtTBJBunga.Size = New System.Drawing.Size(81, 23)
        Me.txtTBJBunga.TabIndex = 190
        Me.txtTBJBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 12)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 15)
        Me.Label26.TabIndex = 189
        Me.Label26.Text = "Suku Bunga"
        '
        'CALDATRO
        '
        Me.CALDATRO.Controls.Add(Me.txtCALDATRO_Otorisasi)
        Me.CALDATRO.Controls.Add(Me.Label59)
        Me.CALDATRO.Controls.Add(Me.RichTextBox1)
        Me.CALDATRO.Controls.Add(Me.chkCALDATROPembulatan)
        Me.CALDATRO.Controls.Add(Me.cboCALDATROPerhitunganBunga)
        Me.CALDATRO.Controls.Add(Me.Label40)
        Me.CALDATRO.Location = New System.Drawing.Point(4, 22)
        Me.CALDATRO.Name = "CALDATRO"
        Me.CALDATRO.Padding = New System.Windows.Forms.Padding(3)
        Me.CALDATRO.Size = New System.Drawing.Size(727, 391)
        Me.CALDATRO.TabIndex = 7
        Me.CALDATRO.Text = "Tabungan Berjangka"
        Me.CALDATRO.UseVisualStyleBackColor = True
        '
        'txtCALDATRO_Otorisasi
        '
        Me.txtCALDATRO_Otorisasi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCALDATRO_Otorisasi.BackColor = System.Drawing.SystemColors.Window
        Me.txtCALDATRO_Otorisasi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCALDATRO_Otorisasi.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCALDATRO_Otorisasi.Location = New System.Drawing.Point(170, 61)
        Me.txtCALDATRO_Otorisasi.Name = "txtCALDATRO_Otorisasi"
        Me.txtCALDATRO_Otorisasi.Size = New System.Drawing.Size(347, 23)
        Me.txtCALDATRO_Otorisasi.TabIndex = 233
        Me.txtCALDATRO_Otorisasi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(8, 63)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(143, 15)
        Me.Label59.TabIndex = 232
        Me.Label59.Text = "Otorisasi Penarikan Diatas"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 269)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(563, 77)
        Me.RichTextBox1.TabIndex = 231
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'chkCALDATROPembulatan
        '
        Me.chkCALDATROPembulatan.AutoSize = True
        Me.chkCALDATROPembulatan.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCALDATROPembulatan.Location = New System.Drawing.Point(317, 33)
        Me.chkCALDATROPembulatan.Name = "chkCALDATROPembulatan"
        Me.chkCALDATROPembulatan.Size = New System.Drawing.Size(116, 19)
        Me.chkCALDATROPembulatan.TabIndex = 230
        Me.chkCALDATROPembulatan.Text = "Ikuti Pembulatan"
        Me.chkCALDATROPembulatan.UseVisualStyleBackColor = True
        '
        'cboCALDATROPerhitunganBunga
        '
        Me.cboCALDATROPerhitunganBunga.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCALDATROPerhitunganBunga.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCALDATROPerhitunganBunga.FormattingEnabled = True
        Me.cboCALDATROPerhitunganBunga.Location = New System.Drawing.Point(170, 31)
        Me.cboCALDATROPerhitunganBunga.Name = "cboCALDATROPerhitunganBunga"
        Me.cboCALDATROPerhitunganBunga.Size = New System.Drawing.Size(141, 23)
        Me.cboCALDATROPerhitunganBunga.TabIndex = 229
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 17)
        Me.Label40.TabIndex = 228
        Me.Label40.Text = "Perhitungan Bunga"
        '
        'Other
        '
        Me.Other.BackColor = System.Drawing.Color.Transparent
        Me.Other.Controls.Add(Me.grpSetting)
        Me.Other.Controls.Add(Me.txtAlamat)
        Me.Other.Controls.Add(Me.Label1)
        Me.Other.Controls.Add(Me.txtAgama)
        Me.Other.Controls.Add(Me.Label30)
        Me.Other.Controls.Add(Me.txtPekerjaan)
        Me.Other.Controls.Add(Me.Label28)
        Me.Other.Controls.Add(Me.txtProvinsi)
        Me.Other.Controls.Add(Me.Label27)
        Me.Other.Controls.Add(Me.Label15)
        Me.Other.Controls.Add(Me.txtKota)
        Me.Other.Controls.Add(Me.Label14)
        Me.Other.Location = New System.Drawing.Point(4, 22)
        Me.Other.Name = "Other"
        Me.Other.Padding = New System.Windows.Forms.Padding(3)
        Me.Other.Size = New System.Drawing.Size(727, 391)
        Me.Other.TabIndex = 5
        Me.Other.Text = "Other Setting"
        Me.Other.UseVisualStyleBackColor = True
        '
        'grpSetting
        '
        Me.grpSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSetting.Controls.Add(Me.chkXMPP_Auth)
        Me.grpSetting.Controls.Add(Me.Label65)
        Me.grpSetting.Controls.Add(Me.txtJID_Sender)
        Me.grpSetting.Controls.Add(Me.Label66)
        Me.grpSetting.Controls.Add(Me.txtJID_Password)
        Me.grpSetting.Controls.Add(Me.txtJID_Reciever)
        Me.grpSetting.Controls.Add(Me.Label67)
        Me.grpSetting.Location = New System.Drawing.Point(241, 209)
        Me.grpSetting.Name = "grpSetting"
        Me.grpSetting.Size = New System.Drawing.Size(287, 176)
        Me.grpSetting.TabIndex = 219
        Me.grpSetting.TabStop = False
        Me.grpSetting.Text = "XMPP Authorization"
        '
        'chkXMPP_Auth
        '
        Me.chkXMPP_Auth.AutoSize = True
        Me.chkXMPP_Auth.Location = New System.Drawing.Point(6, 21)
        Me.chkXMPP_Auth.Name = "chkXMPP_Auth"
        Me.chkXMPP_Auth.Size = New System.Drawing.Size(68, 17)
        Me.chkXMPP_Auth.TabIndex = 254
        Me.chkXMPP_Auth.Text = "Enabled"
        Me.chkXMPP_Auth.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(11, 47)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(100, 17)
        Me.Label65.TabIndex = 14
        Me.Label65.Text = "XMPP Account"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJID_Sender
        '
        Me.txtJID_Sender.Location = New System.Drawing.Point(117, 47)
        Me.txtJID_Sender.Name = "txtJID_Sender"
        Me.txtJID_Sender.Size = New System.Drawing.Size(152, 22)
        Me.txtJID_Sender.TabIndex = 15
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(11, 103)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(100, 17)
        Me.Label66.TabIndex = 19
        Me.Label66.Text = "Otorizator"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJID_Password
        '
        Me.txtJID_Password.Location = New System.Drawing.Point(117, 75)
        Me.txtJID_Password.Name = "txtJID_Password"
        Me.txtJID_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtJID_Password.Size = New System.Drawing.Size(152, 22)
        Me.txtJID_Password.TabIndex = 16
        '
        'txtJID_Reciever
        '
        Me.txtJID_Reciever.Location = New System.Drawing.Point(117, 103)
        Me.txtJID_Reciever.Name = "txtJID_Reciever"
        Me.txtJID_Reciever.Size = New System.Drawing.Size(152, 22)
        Me.txtJID_Reciever.TabIndex = 18
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(11, 78)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(100, 17)
        Me.Label67.TabIndex = 17
        Me.Label67.Text = "Password"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAlamat
        '
        Me.txtAlamat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAlamat.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlamat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlamat.Location = New System.Drawing.Point(148, 44)
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(410, 25)
        Me.txtAlamat.TabIndex = 214
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 17)
        Me.Label1.TabIndex = 213
        Me.Label1.Text = "Alamat"
        '
        'txtAgama
        '
        Me.txtAgama.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAgama.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgama.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAgama.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgama.Location = New System.Drawing.Point(148, 168)
        Me.txtAgama.Name = "txtAgama"
        Me.txtAgama.Size = New System.Drawing.Size(410, 25)
        Me.txtAgama.TabIndex = 212
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(11, 171)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 17)
        Me.Label30.TabIndex = 211
        Me.Label30.Text = "Agama"
        '
        'txtPekerjaan
        '
        Me.txtPekerjaan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPekerjaan.BackColor = System.Drawing.SystemColors.Window
        Me.txtPekerjaan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPekerjaan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPekerjaan.Location = New System.Drawing.Point(148, 137)
        Me.txtPekerjaan.Name = "txtPekerjaan"
        Me.txtPekerjaan.Size = New System.Drawing.Size(410, 25)
        Me.txtPekerjaan.TabIndex = 208
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(11, 140)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 17)
        Me.Label28.TabIndex = 207
        Me.Label28.Text = "Pekerjaan"
        '
        'txtProvinsi
        '
        Me.txtProvinsi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvinsi.BackColor = System.Drawing.SystemColors.Window
        Me.txtProvinsi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProvinsi.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvinsi.Location = New System.Drawing.Point(148, 106)
        Me.txtProvinsi.Name = "txtProvinsi"
        Me.txtProvinsi.Size = New System.Drawing.Size(595, 25)
        Me.txtProvinsi.TabIndex = 206
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(11, 109)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 17)
        Me.Label27.TabIndex = 205
        Me.Label27.Text = "Provinsi"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(186, 17)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "Setting Default Untuk Nasabah"
        '
        'txtKota
        '
        Me.txtKota.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKota.BackColor = System.Drawing.SystemColors.Window
        Me.txtKota.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKota.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKota.Location = New System.Drawing.Point(148, 75)
        Me.txtKota.Name = "txtKota"
        Me.txtKota.Size = New System.Drawing.Size(595, 25)
        Me.txtKota.TabIndex = 203
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 17)
        Me.Label14.TabIndex = 202
        Me.Label14.Text = "Kota"
        '
        'Passbook
        '
        Me.Passbook.Controls.Add(Me.GroupBox1)
        Me.Passbook.Location = New System.Drawing.Point(4, 22)
        Me.Passbook.Name = "Passbook"
        Me.Passbook.Padding = New System.Windows.Forms.Padding(3)
        Me.Passbook.Size = New System.Drawing.Size(727, 391)
        Me.Passbook.TabIndex = 8
        Me.Passbook.Text = "Passbook"
        Me.Passbook.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboESC_Command)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.txtPBBaris)
        Me.GroupBox1.Controls.Add(Me.txtCALDATROBaris)
        Me.GroupBox1.Controls.Add(Me.txtTBSBaris)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.cboPrinterPassbook)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 176)
        Me.GroupBox1.TabIndex = 218
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Passbook"
        '
        'cboESC_Command
        '
        Me.cboESC_Command.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboESC_Command.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboESC_Command.FormattingEnabled = True
        Me.cboESC_Command.Location = New System.Drawing.Point(211, 49)
        Me.cboESC_Command.Name = "cboESC_Command"
        Me.cboESC_Command.Size = New System.Drawing.Size(143, 21)
        Me.cboESC_Command.TabIndex = 224
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(13, 49)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(94, 17)
        Me.Label53.TabIndex = 225
        Me.Label53.Text = "ESC Command"
        '
        'txtPBBaris
        '
        Me.txtPBBaris.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPBBaris.Location = New System.Drawing.Point(211, 136)
        Me.txtPBBaris.Name = "txtPBBaris"
        Me.txtPBBaris.Size = New System.Drawing.Size(143, 25)
        Me.txtPBBaris.TabIndex = 223
        '
        'txtCALDATROBaris
        '
        Me.txtCALDATROBaris.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCALDATROBaris.Location = New System.Drawing.Point(211, 107)
        Me.txtCALDATROBaris.Name = "txtCALDATROBaris"
        Me.txtCALDATROBaris.Size = New System.Drawing.Size(143, 25)
        Me.txtCALDATROBaris.TabIndex = 222
        '
        'txtTBSBaris
        '
        Me.txtTBSBaris.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBSBaris.Location = New System.Drawing.Point(211, 76)
        Me.txtTBSBaris.Name = "txtTBSBaris"
        Me.txtTBSBaris.Size = New System.Drawing.Size(143, 25)
        Me.txtTBSBaris.TabIndex = 221
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(13, 144)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(119, 17)
        Me.Label44.TabIndex = 220
        Me.Label44.Text = "Jumlah Baris Kredit"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(13, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(155, 17)
        Me.Label43.TabIndex = 219
        Me.Label43.Text = "Jumlah Baris T. Berjangka"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(13, 86)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(141, 17)
        Me.Label42.TabIndex = 218
        Me.Label42.Text = "Jumlah Baris Tabungan"
        '
        'cboPrinterPassbook
        '
        Me.cboPrinterPassbook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterPassbook.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinterPassbook.FormattingEnabled = True
        Me.cboPrinterPassbook.Location = New System.Drawing.Point(211, 22)
        Me.cboPrinterPassbook.Name = "cboPrinterPassbook"
        Me.cboPrinterPassbook.Size = New System.Drawing.Size(143, 21)
        Me.cboPrinterPassbook.TabIndex = 216
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(13, 26)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(100, 17)
        Me.Label41.TabIndex = 217
        Me.Label41.Text = "Printer Pasbook"
        '
        'PPOB
        '
        Me.PPOB.Controls.Add(Me.GroupBox6)
        Me.PPOB.Location = New System.Drawing.Point(4, 22)
        Me.PPOB.Name = "PPOB"
        Me.PPOB.Padding = New System.Windows.Forms.Padding(3)
        Me.PPOB.Size = New System.Drawing.Size(727, 391)
        Me.PPOB.TabIndex = 9
        Me.PPOB.Text = "PPOB"
        Me.PPOB.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkAutoCut)
        Me.GroupBox6.Controls.Add(Me.chkAutoStart)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.txtPulsaUpselling)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.txtPrinterPPOB_CPL)
        Me.GroupBox6.Controls.Add(Me.cboPrinterPPOB)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.txtPLNUpselling)
        Me.GroupBox6.Controls.Add(Me.chkPPOB_DevMode)
        Me.GroupBox6.Controls.Add(Me.Label101)
        Me.GroupBox6.Controls.Add(Me.Label98)
        Me.GroupBox6.Controls.Add(Me.txtPostpaidUpselling)
        Me.GroupBox6.Controls.Add(Me.txtMoPulUser)
        Me.GroupBox6.Controls.Add(Me.txtMoPulKey)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(721, 385)
        Me.GroupBox6.TabIndex = 262
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Mobile Pulsa API"
        '
        'chkAutoCut
        '
        Me.chkAutoCut.AutoSize = True
        Me.chkAutoCut.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoCut.Location = New System.Drawing.Point(530, 221)
        Me.chkAutoCut.Name = "chkAutoCut"
        Me.chkAutoCut.Size = New System.Drawing.Size(74, 19)
        Me.chkAutoCut.TabIndex = 281
        Me.chkAutoCut.Text = "Auto Cut"
        Me.chkAutoCut.UseVisualStyleBackColor = True
        '
        'chkAutoStart
        '
        Me.chkAutoStart.AutoSize = True
        Me.chkAutoStart.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoStart.Location = New System.Drawing.Point(174, 21)
        Me.chkAutoStart.Name = "chkAutoStart"
        Me.chkAutoStart.Size = New System.Drawing.Size(79, 19)
        Me.chkAutoStart.TabIndex = 280
        Me.chkAutoStart.Text = "Auto Start"
        Me.chkAutoStart.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(11, 192)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 17)
        Me.Label68.TabIndex = 279
        Me.Label68.Text = "Upselling Pulsa"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPulsaUpselling
        '
        Me.txtPulsaUpselling.Location = New System.Drawing.Point(174, 192)
        Me.txtPulsaUpselling.Name = "txtPulsaUpselling"
        Me.txtPulsaUpselling.Size = New System.Drawing.Size(152, 22)
        Me.txtPulsaUpselling.TabIndex = 278
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(409, 220)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(112, 17)
        Me.Label64.TabIndex = 277
        Me.Label64.Text = "Karakter Per Baris"
        '
        'txtPrinterPPOB_CPL
        '
        Me.txtPrinterPPOB_CPL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrinterPPOB_CPL.Location = New System.Drawing.Point(332, 220)
        Me.txtPrinterPPOB_CPL.Name = "txtPrinterPPOB_CPL"
        Me.txtPrinterPPOB_CPL.Size = New System.Drawing.Size(71, 22)
        Me.txtPrinterPPOB_CPL.TabIndex = 276
        '
        'cboPrinterPPOB
        '
        Me.cboPrinterPPOB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinterPPOB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinterPPOB.FormattingEnabled = True
        Me.cboPrinterPPOB.Location = New System.Drawing.Point(174, 220)
        Me.cboPrinterPPOB.Name = "cboPrinterPPOB"
        Me.cboPrinterPPOB.Size = New System.Drawing.Size(152, 21)
        Me.cboPrinterPPOB.TabIndex = 273
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(11, 220)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(81, 17)
        Me.Label63.TabIndex = 274
        Me.Label63.Text = "Printer PPOB"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(11, 164)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(138, 17)
        Me.Label62.TabIndex = 272
        Me.Label62.Text = "Upselling PLN Prepaid"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPLNUpselling
        '
        Me.txtPLNUpselling.Location = New System.Drawing.Point(174, 164)
        Me.txtPLNUpselling.Name = "txtPLNUpselling"
        Me.txtPLNUpselling.Size = New System.Drawing.Size(152, 22)
        Me.txtPLNUpselling.TabIndex = 271
        '
        'chkPPOB_DevMode
        '
        Me.chkPPOB_DevMode.AutoSize = True
        Me.chkPPOB_DevMode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPPOB_DevMode.Location = New System.Drawing.Point(174, 55)
        Me.chkPPOB_DevMode.Name = "chkPPOB_DevMode"
        Me.chkPPOB_DevMode.Size = New System.Drawing.Size(131, 19)
        Me.chkPPOB_DevMode.TabIndex = 270
        Me.chkPPOB_DevMode.Text = "Development Mode"
        Me.chkPPOB_DevMode.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(11, 136)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(117, 17)
        Me.Label101.TabIndex = 269
        Me.Label101.Text = "Postpaid Upselling"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(11, 80)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(100, 17)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "Username"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPostpaidUpselling
        '
        Me.txtPostpaidUpselling.Location = New System.Drawing.Point(174, 136)
        Me.txtPostpaidUpselling.Name = "txtPostpaidUpselling"
        Me.txtPostpaidUpselling.Size = New System.Drawing.Size(152, 22)
        Me.txtPostpaidUpselling.TabIndex = 268
        '
        'txtMoPulUser
        '
        Me.txtMoPulUser.Location = New System.Drawing.Point(174, 80)
        Me.txtMoPulUser.Name = "txtMoPulUser"
        Me.txtMoPulUser.Size = New System.Drawing.Size(152, 22)
        Me.txtMoPulUser.TabIndex = 15
        '
        'txtMoPulKey
        '
        Me.txtMoPulKey.Location = New System.Drawing.Point(174, 108)
        Me.txtMoPulKey.Name = "txtMoPulKey"
        Me.txtMoPulKey.Size = New System.Drawing.Size(152, 22)
        Me.txtMoPulKey.TabIndex = 16
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(11, 111)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 17)
        Me.Label61.TabIndex = 17
        Me.Label61.Text = "API Key"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label73)
        Me.TabPage1.Controls.Add(Me.txtBPD_ByAntarRek)
        Me.TabPage1.Controls.Add(Me.Label69)
        Me.TabPage1.Controls.Add(Me.txtBPD_TransferLimit)
        Me.TabPage1.Controls.Add(Me.Label72)
        Me.TabPage1.Controls.Add(Me.txtBPD_ByAntarBank)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.txtBPD_VA)
        Me.TabPage1.Controls.Add(Me.txtBPD_HashKey)
        Me.TabPage1.Controls.Add(Me.Label71)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(727, 391)
        Me.TabPage1.TabIndex = 10
        Me.TabPage1.Text = "BPD Bali API"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(8, 26)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(155, 22)
        Me.Label70.TabIndex = 270
        Me.Label70.Text = "Nomor Virtual Account"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBPD_VA
        '
        Me.txtBPD_VA.Location = New System.Drawing.Point(169, 26)
        Me.txtBPD_VA.Name = "txtBPD_VA"
        Me.txtBPD_VA.Size = New System.Drawing.Size(209, 22)
        Me.txtBPD_VA.TabIndex = 271
        '
        'txtBPD_HashKey
        '
        Me.txtBPD_HashKey.Location = New System.Drawing.Point(169, 54)
        Me.txtBPD_HashKey.Name = "txtBPD_HashKey"
        Me.txtBPD_HashKey.Size = New System.Drawing.Size(209, 22)
        Me.txtBPD_HashKey.TabIndex = 272
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(8, 51)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(155, 22)
        Me.Label71.TabIndex = 273
        Me.Label71.Text = "Hask Key"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboMode
        '
        Me.cboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Location = New System.Drawing.Point(125, 474)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(100, 23)
        Me.cboMode.TabIndex = 204
        Me.cboMode.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 474)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 17)
        Me.Label8.TabIndex = 203
        Me.Label8.Text = "Pilihan Tampilan"
        Me.Label8.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(614, 429)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 37)
        Me.btnSave.TabIndex = 181
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(674, 429)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(50, 37)
        Me.btnClose.TabIndex = 182
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(8, 140)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(137, 17)
        Me.Label69.TabIndex = 277
        Me.Label69.Text = "Limit Transfer Per Hari"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBPD_TransferLimit
        '
        Me.txtBPD_TransferLimit.Location = New System.Drawing.Point(169, 140)
        Me.txtBPD_TransferLimit.Name = "txtBPD_TransferLimit"
        Me.txtBPD_TransferLimit.Size = New System.Drawing.Size(152, 22)
        Me.txtBPD_TransferLimit.TabIndex = 276
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(8, 82)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(155, 17)
        Me.Label72.TabIndex = 275
        Me.Label72.Text = "Biaya Transfer Antar Bank"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBPD_ByAntarBank
        '
        Me.txtBPD_ByAntarBank.Location = New System.Drawing.Point(169, 82)
        Me.txtBPD_ByAntarBank.Name = "txtBPD_ByAntarBank"
        Me.txtBPD_ByAntarBank.Size = New System.Drawing.Size(152, 22)
        Me.txtBPD_ByAntarBank.TabIndex = 274
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(8, 112)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(149, 17)
        Me.Label73.TabIndex = 279
        Me.Label73.Text = "Biaya Transfer Antar Rek"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBPD_ByAntarRek
        '
        Me.txtBPD_ByAntarRek.Location = New System.Drawing.Point(169, 112)
        Me.txtBPD_ByAntarRek.Name = "txtBPD_ByAntarRek"
        Me.txtBPD_ByAntarRek.Size = New System.Drawing.Size(152, 22)
        Me.txtBPD_ByAntarRek.TabIndex = 278
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 478)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.cboMode)
        Me.Controls.Add(Me.Label8)
        Me.Name = "Settings"
        Me.Text = "Settings"
        Me.TabControl.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.TabMain.PerformLayout()
        Me.Tab_Piutang.ResumeLayout(False)
        Me.Tab_Piutang.PerformLayout()
        Me.KRK.ResumeLayout(False)
        Me.KRK.PerformLayout()
        Me.Tab_TBS.ResumeLayout(False)
        Me.Tab_TBS.PerformLayout()
        Me.Tab_Dep.ResumeLayout(False)
        Me.Tab_Dep.PerformLayout()
        Me.CALDATRO.ResumeLayout(False)
        Me.CALDATRO.PerformLayout()
        Me.Other.ResumeLayout(False)
        Me.Other.PerformLayout()
        Me.grpSetting.ResumeLayout(False)
        Me.grpSetting.PerformLayout()
        Me.Passbook.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PPOB.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabMain As System.Windows.Forms.TabPage
    Friend WithEvents cboLayout As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpen3 As System.Windows.Forms.Button
    Friend WithEvents txtBackImage As System.Windows.Forms.TextBox
    Friend WithEvents cboDataAwal As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOpen2 As System.Windows.Forms.Button
    Friend WithEvents chkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents txtBackup As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents Tab_Piutang As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtPBToleransi As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPBBT As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPBBM As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPBDenda As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Tab_TBS As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Min_Saldo As System.Windows.Forms.TextBox
    Friend WithEvents txtTBS_Min_Bunga As System.Windows.Forms.TextBox
    Friend WithEvents txtTBS_Bunga As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tab_Dep As System.Windows.Forms.TabPage
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTBJBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Other As System.Windows.Forms.TabPage
    Friend WithEvents txtAgama As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPekerjaan As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtProvinsi As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtKota As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAngsur As System.Windows.Forms.ComboBox
    Friend WithEvents chkAutoNum As System.Windows.Forms.CheckBox
    Friend WithEvents txtIDKomputer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKodeCabang As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPusat As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMS_Port As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkAutoUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents KRK As System.Windows.Forms.TabPage
    Friend WithEvents CALDATRO As System.Windows.Forms.TabPage
    Friend WithEvents label As System.Windows.Forms.Label
    Friend WithEvents txtKRK_Bunga_Giro As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtKRK_Bunga As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtKRK_Adm As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents txtKRK_Pajak As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtTbs_Administrasi As System.Windows.Forms.TextBox
    Friend WithEvents chkSMS As System.Windows.Forms.CheckBox
    Friend WithEvents cboPembulatan As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkCALDATROPembulatan As System.Windows.Forms.CheckBox
    Friend WithEvents cboCALDATROPerhitunganBunga As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cboPrinterPassbook As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtPBBaris As System.Windows.Forms.TextBox
    Friend WithEvents txtCALDATROBaris As System.Windows.Forms.TextBox
    Friend WithEvents txtTBSBaris As System.Windows.Forms.TextBox
    Friend WithEvents chkBankSampah As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Pajak As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Pajak_Min As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtTBJ_Pajak As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents btnFSMS As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Splited As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cboESC_Command As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_SMS_Min As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtPB_Otorisasi As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtKRK_Otorisasi As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Otorisasi As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtTBJ_Otorisasi As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtCALDATRO_Otorisasi As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents grpSetting As System.Windows.Forms.GroupBox
    Friend WithEvents chkXMPP_Auth As System.Windows.Forms.CheckBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtJID_Sender As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtJID_Password As System.Windows.Forms.TextBox
    Friend WithEvents txtJID_Reciever As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtTBJ_Pajak_Min As System.Windows.Forms.TextBox
    Friend WithEvents btnBungaBertingkat As System.Windows.Forms.Button
    Friend WithEvents Passbook As System.Windows.Forms.TabPage
    Friend WithEvents PPOB As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents txtPostpaidUpselling As System.Windows.Forms.TextBox
    Friend WithEvents txtMoPulUser As System.Windows.Forms.TextBox
    Friend WithEvents txtMoPulKey As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtPLNUpselling As System.Windows.Forms.TextBox
    Friend WithEvents chkPPOB_DevMode As System.Windows.Forms.CheckBox
    Friend WithEvents cboPrinterPPOB As System.Windows.Forms.ComboBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtPrinterPPOB_CPL As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
End Class
