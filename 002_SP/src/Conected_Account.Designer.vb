<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conected_Account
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Conected_Account))
        Me.txtKas_ID = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPiutang_Bulanan_ID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPiutang_Musiman_ID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPendapatan_YMH_Diterima_ID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPendapatan_Bunga_ID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPendapatan_Denda_ID = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPendapatan_Adm_ID = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTab_Wajib_ID = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSimpanan_S = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtByBunga_SS = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtDeposito = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBy_Bunga_Deposito = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtByStok_ID = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.txtLabaDitahan_ID = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkAuto_Jurnal = New System.Windows.Forms.CheckBox
        Me.GroupKoperasi = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtAsuransi_ID = New System.Windows.Forms.TextBox
        Me.Button26 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtNotaris_ID = New System.Windows.Forms.TextBox
        Me.Button25 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMaterai_ID = New System.Windows.Forms.TextBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.txtSS = New System.Windows.Forms.TextBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSW = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSP = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button31 = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtTBJ_Splited = New System.Windows.Forms.TextBox
        Me.Button30 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtTBS_Splited = New System.Windows.Forms.TextBox
        Me.Button27 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtPajak_Bunga = New System.Windows.Forms.TextBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCALDATRO = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtBunga_CALDATRO = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.txtBunga_Giro = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtPRK = New System.Windows.Forms.TextBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtDenda_PRK = New System.Windows.Forms.TextBox
        Me.txtBunga_PRK = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBankSampah = New System.Windows.Forms.GroupBox
        Me.txtBS_Debet = New System.Windows.Forms.TextBox
        Me.Button28 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button29 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtBS = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtPPPOB = New System.Windows.Forms.TextBox
        Me.Button32 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Button33 = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtPPOB = New System.Windows.Forms.TextBox
        Me.txtBPDBali = New System.Windows.Forms.TextBox
        Me.Button34 = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupKoperasi.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBankSampah.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtKas_ID
        '
        Me.txtKas_ID.Enabled = False
        Me.txtKas_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKas_ID.Location = New System.Drawing.Point(214, 21)
        Me.txtKas_ID.Name = "txtKas_ID"
        Me.txtKas_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtKas_ID.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Kas"
        '
        'txtPiutang_Bulanan_ID
        '
        Me.txtPiutang_Bulanan_ID.Enabled = False
        Me.txtPiutang_Bulanan_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiutang_Bulanan_ID.Location = New System.Drawing.Point(203, 19)
        Me.txtPiutang_Bulanan_ID.Name = "txtPiutang_Bulanan_ID"
        Me.txtPiutang_Bulanan_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPiutang_Bulanan_ID.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Kredit Bulanan"
        '
        'txtPiutang_Musiman_ID
        '
        Me.txtPiutang_Musiman_ID.Enabled = False
        Me.txtPiutang_Musiman_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiutang_Musiman_ID.Location = New System.Drawing.Point(884, 477)
        Me.txtPiutang_Musiman_ID.Name = "txtPiutang_Musiman_ID"
        Me.txtPiutang_Musiman_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPiutang_Musiman_ID.TabIndex = 9
        Me.txtPiutang_Musiman_ID.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(873, 475)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Piutang/Kredit Musiman"
        Me.Label3.Visible = False
        '
        'txtPendapatan_YMH_Diterima_ID
        '
        Me.txtPendapatan_YMH_Diterima_ID.Enabled = False
        Me.txtPendapatan_YMH_Diterima_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendapatan_YMH_Diterima_ID.Location = New System.Drawing.Point(884, 509)
        Me.txtPendapatan_YMH_Diterima_ID.Name = "txtPendapatan_YMH_Diterima_ID"
        Me.txtPendapatan_YMH_Diterima_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPendapatan_YMH_Diterima_ID.TabIndex = 11
        Me.txtPendapatan_YMH_Diterima_ID.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(859, 460)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Pendapatan YMH Diterima"
        Me.Label4.Visible = False
        '
        'txtPendapatan_Bunga_ID
        '
        Me.txtPendapatan_Bunga_ID.Enabled = False
        Me.txtPendapatan_Bunga_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendapatan_Bunga_ID.Location = New System.Drawing.Point(203, 50)
        Me.txtPendapatan_Bunga_ID.Name = "txtPendapatan_Bunga_ID"
        Me.txtPendapatan_Bunga_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPendapatan_Bunga_ID.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Pendapatan Bunga"
        '
        'txtPendapatan_Denda_ID
        '
        Me.txtPendapatan_Denda_ID.Enabled = False
        Me.txtPendapatan_Denda_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendapatan_Denda_ID.Location = New System.Drawing.Point(203, 81)
        Me.txtPendapatan_Denda_ID.Name = "txtPendapatan_Denda_ID"
        Me.txtPendapatan_Denda_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPendapatan_Denda_ID.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Pendapatan Denda"
        '
        'txtPendapatan_Adm_ID
        '
        Me.txtPendapatan_Adm_ID.Enabled = False
        Me.txtPendapatan_Adm_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPendapatan_Adm_ID.Location = New System.Drawing.Point(214, 83)
        Me.txtPendapatan_Adm_ID.Name = "txtPendapatan_Adm_ID"
        Me.txtPendapatan_Adm_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtPendapatan_Adm_ID.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 17)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Pendapatan Adminintrasi"
        '
        'txtTab_Wajib_ID
        '
        Me.txtTab_Wajib_ID.Enabled = False
        Me.txtTab_Wajib_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTab_Wajib_ID.Location = New System.Drawing.Point(203, 112)
        Me.txtTab_Wajib_ID.Name = "txtTab_Wajib_ID"
        Me.txtTab_Wajib_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtTab_Wajib_ID.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 17)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Tabungan Wajib Kredit"
        '
        'txtSimpanan_S
        '
        Me.txtSimpanan_S.Enabled = False
        Me.txtSimpanan_S.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSimpanan_S.Location = New System.Drawing.Point(214, 23)
        Me.txtSimpanan_S.Name = "txtSimpanan_S"
        Me.txtSimpanan_S.Size = New System.Drawing.Size(82, 25)
        Me.txtSimpanan_S.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Tabungan"
        '
        'txtByBunga_SS
        '
        Me.txtByBunga_SS.Enabled = False
        Me.txtByBunga_SS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByBunga_SS.Location = New System.Drawing.Point(214, 54)
        Me.txtByBunga_SS.Name = "txtByBunga_SS"
        Me.txtByBunga_SS.Size = New System.Drawing.Size(82, 25)
        Me.txtByBunga_SS.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(139, 17)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Biaya Bunga Tabungan"
        '
        'txtDeposito
        '
        Me.txtDeposito.Enabled = False
        Me.txtDeposito.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeposito.Location = New System.Drawing.Point(214, 116)
        Me.txtDeposito.Name = "txtDeposito"
        Me.txtDeposito.Size = New System.Drawing.Size(82, 25)
        Me.txtDeposito.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 17)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Deposito"
        '
        'txtBy_Bunga_Deposito
        '
        Me.txtBy_Bunga_Deposito.Enabled = False
        Me.txtBy_Bunga_Deposito.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBy_Bunga_Deposito.Location = New System.Drawing.Point(214, 147)
        Me.txtBy_Bunga_Deposito.Name = "txtBy_Bunga_Deposito"
        Me.txtBy_Bunga_Deposito.Size = New System.Drawing.Size(82, 25)
        Me.txtBy_Bunga_Deposito.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 151)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 17)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Biaya Bunga Deposito"
        '
        'txtByStok_ID
        '
        Me.txtByStok_ID.Enabled = False
        Me.txtByStok_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtByStok_ID.Location = New System.Drawing.Point(1083, 470)
        Me.txtByStok_ID.Name = "txtByStok_ID"
        Me.txtByStok_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtByStok_ID.TabIndex = 29
        Me.txtByStok_ID.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(969, 501)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 17)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Biaya Penyesuaian Stok"
        Me.Label13.Visible = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(302, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 23)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Cari"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(291, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(47, 23)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "Cari"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Location = New System.Drawing.Point(972, 478)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(47, 23)
        Me.Button3.TabIndex = 32
        Me.Button3.Text = "Cari"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(972, 510)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(47, 23)
        Me.Button4.TabIndex = 33
        Me.Button4.Text = "Cari"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(291, 51)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(47, 23)
        Me.Button5.TabIndex = 34
        Me.Button5.Text = "Cari"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(291, 82)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(47, 23)
        Me.Button6.TabIndex = 35
        Me.Button6.Text = "Cari"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(302, 84)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(47, 23)
        Me.Button7.TabIndex = 36
        Me.Button7.Text = "Cari"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Location = New System.Drawing.Point(291, 113)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(47, 23)
        Me.Button8.TabIndex = 37
        Me.Button8.Text = "Cari"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(302, 24)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(47, 23)
        Me.Button9.TabIndex = 38
        Me.Button9.Text = "Cari"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.Location = New System.Drawing.Point(302, 55)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(47, 23)
        Me.Button10.TabIndex = 39
        Me.Button10.Text = "Cari"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Location = New System.Drawing.Point(302, 117)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(47, 23)
        Me.Button11.TabIndex = 40
        Me.Button11.Text = "Cari"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.Location = New System.Drawing.Point(302, 148)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(47, 23)
        Me.Button12.TabIndex = 41
        Me.Button12.Text = "Cari"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.Location = New System.Drawing.Point(1171, 471)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(47, 23)
        Me.Button13.TabIndex = 42
        Me.Button13.Text = "Cari"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(669, 548)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(50, 37)
        Me.btnClose.TabIndex = 119
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(609, 548)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(54, 37)
        Me.btnSave.TabIndex = 117
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(206, -21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 17)
        Me.Label14.TabIndex = 120
        Me.Label14.Text = "Kode Akun"
        '
        'Button14
        '
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.Location = New System.Drawing.Point(302, 53)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(47, 23)
        Me.Button14.TabIndex = 123
        Me.Button14.Text = "Cari"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'txtLabaDitahan_ID
        '
        Me.txtLabaDitahan_ID.Enabled = False
        Me.txtLabaDitahan_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabaDitahan_ID.Location = New System.Drawing.Point(214, 52)
        Me.txtLabaDitahan_ID.Name = "txtLabaDitahan_ID"
        Me.txtLabaDitahan_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtLabaDitahan_ID.TabIndex = 122
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(145, 17)
        Me.Label15.TabIndex = 121
        Me.Label15.Text = "SHU Tahun Sebelumnya"
        '
        'chkAuto_Jurnal
        '
        Me.chkAuto_Jurnal.AutoSize = True
        Me.chkAuto_Jurnal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto_Jurnal.Location = New System.Drawing.Point(15, -21)
        Me.chkAuto_Jurnal.Name = "chkAuto_Jurnal"
        Me.chkAuto_Jurnal.Size = New System.Drawing.Size(186, 17)
        Me.chkAuto_Jurnal.TabIndex = 124
        Me.chkAuto_Jurnal.Text = "Jalankan Penjurnalan Otomatis"
        Me.chkAuto_Jurnal.UseVisualStyleBackColor = True
        '
        'GroupKoperasi
        '
        Me.GroupKoperasi.BackColor = System.Drawing.Color.Transparent
        Me.GroupKoperasi.Controls.Add(Me.Label27)
        Me.GroupKoperasi.Controls.Add(Me.txtAsuransi_ID)
        Me.GroupKoperasi.Controls.Add(Me.Button26)
        Me.GroupKoperasi.Controls.Add(Me.Label26)
        Me.GroupKoperasi.Controls.Add(Me.txtNotaris_ID)
        Me.GroupKoperasi.Controls.Add(Me.Button25)
        Me.GroupKoperasi.Controls.Add(Me.Label25)
        Me.GroupKoperasi.Controls.Add(Me.txtMaterai_ID)
        Me.GroupKoperasi.Controls.Add(Me.Button24)
        Me.GroupKoperasi.Controls.Add(Me.txtKas_ID)
        Me.GroupKoperasi.Controls.Add(Me.Label2)
        Me.GroupKoperasi.Controls.Add(Me.Button14)
        Me.GroupKoperasi.Controls.Add(Me.txtLabaDitahan_ID)
        Me.GroupKoperasi.Controls.Add(Me.Label15)
        Me.GroupKoperasi.Controls.Add(Me.Label7)
        Me.GroupKoperasi.Controls.Add(Me.txtPendapatan_Adm_ID)
        Me.GroupKoperasi.Controls.Add(Me.Button7)
        Me.GroupKoperasi.Controls.Add(Me.Button1)
        Me.GroupKoperasi.Location = New System.Drawing.Point(13, 11)
        Me.GroupKoperasi.Name = "GroupKoperasi"
        Me.GroupKoperasi.Size = New System.Drawing.Size(359, 211)
        Me.GroupKoperasi.TabIndex = 135
        Me.GroupKoperasi.TabStop = False
        Me.GroupKoperasi.Text = "General"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(17, 176)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 130
        Me.Label27.Text = "Asuransi"
        '
        'txtAsuransi_ID
        '
        Me.txtAsuransi_ID.Enabled = False
        Me.txtAsuransi_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsuransi_ID.Location = New System.Drawing.Point(214, 176)
        Me.txtAsuransi_ID.Name = "txtAsuransi_ID"
        Me.txtAsuransi_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtAsuransi_ID.TabIndex = 131
        '
        'Button26
        '
        Me.Button26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button26.Location = New System.Drawing.Point(302, 177)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(47, 23)
        Me.Button26.TabIndex = 132
        Me.Button26.Text = "Cari"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(17, 145)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 17)
        Me.Label26.TabIndex = 127
        Me.Label26.Text = "Notaris"
        '
        'txtNotaris_ID
        '
        Me.txtNotaris_ID.Enabled = False
        Me.txtNotaris_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotaris_ID.Location = New System.Drawing.Point(214, 145)
        Me.txtNotaris_ID.Name = "txtNotaris_ID"
        Me.txtNotaris_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtNotaris_ID.TabIndex = 128
        '
        'Button25
        '
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.Location = New System.Drawing.Point(302, 146)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(47, 23)
        Me.Button25.TabIndex = 129
        Me.Button25.Text = "Cari"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(17, 114)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 17)
        Me.Label25.TabIndex = 124
        Me.Label25.Text = "Materai"
        '
        'txtMaterai_ID
        '
        Me.txtMaterai_ID.Enabled = False
        Me.txtMaterai_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaterai_ID.Location = New System.Drawing.Point(214, 114)
        Me.txtMaterai_ID.Name = "txtMaterai_ID"
        Me.txtMaterai_ID.Size = New System.Drawing.Size(82, 25)
        Me.txtMaterai_ID.TabIndex = 125
        '
        'Button24
        '
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.Location = New System.Drawing.Point(302, 115)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(47, 23)
        Me.Button24.TabIndex = 126
        Me.Button24.Text = "Cari"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.Location = New System.Drawing.Point(1099, 534)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(47, 23)
        Me.Button15.TabIndex = 142
        Me.Button15.Text = "Cari"
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'Button16
        '
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Location = New System.Drawing.Point(1103, 534)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(47, 23)
        Me.Button16.TabIndex = 139
        Me.Button16.Text = "Cari"
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button16.Visible = False
        '
        'txtSS
        '
        Me.txtSS.Enabled = False
        Me.txtSS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSS.Location = New System.Drawing.Point(1011, 533)
        Me.txtSS.Name = "txtSS"
        Me.txtSS.Size = New System.Drawing.Size(82, 25)
        Me.txtSS.TabIndex = 141
        Me.txtSS.Visible = False
        '
        'Button17
        '
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.Location = New System.Drawing.Point(1103, 503)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(47, 23)
        Me.Button17.TabIndex = 138
        Me.Button17.Text = "Cari"
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button17.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(814, 503)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 17)
        Me.Label16.TabIndex = 140
        Me.Label16.Text = "Simpanan Khusus"
        Me.Label16.Visible = False
        '
        'txtSW
        '
        Me.txtSW.Enabled = False
        Me.txtSW.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSW.Location = New System.Drawing.Point(1015, 533)
        Me.txtSW.Name = "txtSW"
        Me.txtSW.Size = New System.Drawing.Size(82, 25)
        Me.txtSW.TabIndex = 137
        Me.txtSW.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(818, 503)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 17)
        Me.Label17.TabIndex = 136
        Me.Label17.Text = "Simpanan Wajib"
        Me.Label17.Visible = False
        '
        'txtSP
        '
        Me.txtSP.Enabled = False
        Me.txtSP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSP.Location = New System.Drawing.Point(1015, 502)
        Me.txtSP.Name = "txtSP"
        Me.txtSP.Size = New System.Drawing.Size(82, 25)
        Me.txtSP.TabIndex = 135
        Me.txtSP.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(818, 472)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 17)
        Me.Label18.TabIndex = 134
        Me.Label18.Text = "Simpanan Pokok"
        Me.Label18.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button31)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.txtTBJ_Splited)
        Me.GroupBox1.Controls.Add(Me.Button30)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.txtTBS_Splited)
        Me.GroupBox1.Controls.Add(Me.Button27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtPajak_Bunga)
        Me.GroupBox1.Controls.Add(Me.Button18)
        Me.GroupBox1.Controls.Add(Me.Button19)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCALDATRO)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtBunga_CALDATRO)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtSimpanan_S)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtByBunga_SS)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtDeposito)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtBy_Bunga_Deposito)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 228)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(359, 315)
        Me.GroupBox1.TabIndex = 136
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Simpanan"
        '
        'Button31
        '
        Me.Button31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button31.Location = New System.Drawing.Point(302, 179)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(47, 23)
        Me.Button31.TabIndex = 56
        Me.Button31.Text = "Cari"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(9, 182)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 17)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "Split Bunga Deposito"
        '
        'txtTBJ_Splited
        '
        Me.txtTBJ_Splited.Enabled = False
        Me.txtTBJ_Splited.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBJ_Splited.Location = New System.Drawing.Point(214, 178)
        Me.txtTBJ_Splited.Name = "txtTBJ_Splited"
        Me.txtTBJ_Splited.Size = New System.Drawing.Size(82, 25)
        Me.txtTBJ_Splited.TabIndex = 55
        '
        'Button30
        '
        Me.Button30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button30.Location = New System.Drawing.Point(302, 86)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(47, 23)
        Me.Button30.TabIndex = 53
        Me.Button30.Text = "Cari"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 89)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(134, 17)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "Split Bunga Tabungan"
        '
        'txtTBS_Splited
        '
        Me.txtTBS_Splited.Enabled = False
        Me.txtTBS_Splited.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTBS_Splited.Location = New System.Drawing.Point(214, 85)
        Me.txtTBS_Splited.Name = "txtTBS_Splited"
        Me.txtTBS_Splited.Size = New System.Drawing.Size(82, 25)
        Me.txtTBS_Splited.TabIndex = 52
        '
        'Button27
        '
        Me.Button27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button27.Location = New System.Drawing.Point(302, 276)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(47, 23)
        Me.Button27.TabIndex = 50
        Me.Button27.Text = "Cari"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 279)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(121, 17)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Titipan Pajak Bunga"
        '
        'txtPajak_Bunga
        '
        Me.txtPajak_Bunga.Enabled = False
        Me.txtPajak_Bunga.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPajak_Bunga.Location = New System.Drawing.Point(214, 275)
        Me.txtPajak_Bunga.Name = "txtPajak_Bunga"
        Me.txtPajak_Bunga.Size = New System.Drawing.Size(82, 25)
        Me.txtPajak_Bunga.TabIndex = 49
        '
        'Button18
        '
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.Location = New System.Drawing.Point(302, 245)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(47, 23)
        Me.Button18.TabIndex = 47
        Me.Button18.Text = "Cari"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.Location = New System.Drawing.Point(302, 214)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(47, 23)
        Me.Button19.TabIndex = 46
        Me.Button19.Text = "Cari"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 17)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "Tabungan Berjangka"
        '
        'txtCALDATRO
        '
        Me.txtCALDATRO.Enabled = False
        Me.txtCALDATRO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCALDATRO.Location = New System.Drawing.Point(214, 213)
        Me.txtCALDATRO.Name = "txtCALDATRO"
        Me.txtCALDATRO.Size = New System.Drawing.Size(82, 25)
        Me.txtCALDATRO.TabIndex = 43
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 248)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(149, 17)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "Biaya Bunga T.Berjangka"
        '
        'txtBunga_CALDATRO
        '
        Me.txtBunga_CALDATRO.Enabled = False
        Me.txtBunga_CALDATRO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBunga_CALDATRO.Location = New System.Drawing.Point(214, 244)
        Me.txtBunga_CALDATRO.Name = "txtBunga_CALDATRO"
        Me.txtBunga_CALDATRO.Size = New System.Drawing.Size(82, 25)
        Me.txtBunga_CALDATRO.TabIndex = 45
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtPiutang_Bulanan_ID)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtPendapatan_Denda_ID)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.txtPendapatan_Bunga_ID)
        Me.GroupBox2.Controls.Add(Me.txtTab_Wajib_ID)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(378, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(346, 149)
        Me.GroupBox2.TabIndex = 137
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kredit Bulanan"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button23)
        Me.GroupBox3.Controls.Add(Me.txtBunga_Giro)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtPRK)
        Me.GroupBox3.Controls.Add(Me.Button20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Button22)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtDenda_PRK)
        Me.GroupBox3.Controls.Add(Me.txtBunga_PRK)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Location = New System.Drawing.Point(378, 166)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(346, 151)
        Me.GroupBox3.TabIndex = 138
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Kredit Rekening Koran"
        '
        'Button23
        '
        Me.Button23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button23.Location = New System.Drawing.Point(291, 117)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(47, 23)
        Me.Button23.TabIndex = 47
        Me.Button23.Text = "Cari"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'txtBunga_Giro
        '
        Me.txtBunga_Giro.Enabled = False
        Me.txtBunga_Giro.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBunga_Giro.Location = New System.Drawing.Point(203, 116)
        Me.txtBunga_Giro.Name = "txtBunga_Giro"
        Me.txtBunga_Giro.Size = New System.Drawing.Size(82, 25)
        Me.txtBunga_Giro.TabIndex = 46
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 119)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 17)
        Me.Label24.TabIndex = 45
        Me.Label24.Text = "Biaya Bunga Giro"
        '
        'txtPRK
        '
        Me.txtPRK.Enabled = False
        Me.txtPRK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPRK.Location = New System.Drawing.Point(203, 23)
        Me.txtPRK.Name = "txtPRK"
        Me.txtPRK.Size = New System.Drawing.Size(82, 25)
        Me.txtPRK.TabIndex = 37
        '
        'Button20
        '
        Me.Button20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button20.Location = New System.Drawing.Point(291, 24)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(47, 23)
        Me.Button20.TabIndex = 42
        Me.Button20.Text = "Cari"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(156, 17)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "Pinjaman Rekening Koran"
        '
        'Button21
        '
        Me.Button21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button21.Location = New System.Drawing.Point(291, 55)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(47, 23)
        Me.Button21.TabIndex = 43
        Me.Button21.Text = "Cari"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button22.Location = New System.Drawing.Point(291, 86)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(47, 23)
        Me.Button22.TabIndex = 44
        Me.Button22.Text = "Cari"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(117, 17)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "Pendapatan Bunga"
        '
        'txtDenda_PRK
        '
        Me.txtDenda_PRK.Enabled = False
        Me.txtDenda_PRK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDenda_PRK.Location = New System.Drawing.Point(203, 85)
        Me.txtDenda_PRK.Name = "txtDenda_PRK"
        Me.txtDenda_PRK.Size = New System.Drawing.Size(82, 25)
        Me.txtDenda_PRK.TabIndex = 41
        '
        'txtBunga_PRK
        '
        Me.txtBunga_PRK.Enabled = False
        Me.txtBunga_PRK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBunga_PRK.Location = New System.Drawing.Point(203, 54)
        Me.txtBunga_PRK.Name = "txtBunga_PRK"
        Me.txtBunga_PRK.Size = New System.Drawing.Size(82, 25)
        Me.txtBunga_PRK.TabIndex = 39
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 17)
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "Pendapatan Denda"
        '
        'GroupBankSampah
        '
        Me.GroupBankSampah.BackColor = System.Drawing.Color.Transparent
        Me.GroupBankSampah.Controls.Add(Me.txtBS_Debet)
        Me.GroupBankSampah.Controls.Add(Me.Button28)
        Me.GroupBankSampah.Controls.Add(Me.Label29)
        Me.GroupBankSampah.Controls.Add(Me.Button29)
        Me.GroupBankSampah.Controls.Add(Me.Label30)
        Me.GroupBankSampah.Controls.Add(Me.txtBS)
        Me.GroupBankSampah.Location = New System.Drawing.Point(378, 323)
        Me.GroupBankSampah.Name = "GroupBankSampah"
        Me.GroupBankSampah.Size = New System.Drawing.Size(346, 84)
        Me.GroupBankSampah.TabIndex = 143
        Me.GroupBankSampah.TabStop = False
        Me.GroupBankSampah.Text = "Bank Sampah"
        '
        'txtBS_Debet
        '
        Me.txtBS_Debet.Enabled = False
        Me.txtBS_Debet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBS_Debet.Location = New System.Drawing.Point(203, 49)
        Me.txtBS_Debet.Name = "txtBS_Debet"
        Me.txtBS_Debet.Size = New System.Drawing.Size(82, 25)
        Me.txtBS_Debet.TabIndex = 37
        '
        'Button28
        '
        Me.Button28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button28.Location = New System.Drawing.Point(293, 49)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(47, 23)
        Me.Button28.TabIndex = 42
        Me.Button28.Text = "Cari"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(143, 17)
        Me.Label29.TabIndex = 36
        Me.Label29.Text = "Debet Setoran Sampah"
        '
        'Button29
        '
        Me.Button29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button29.Location = New System.Drawing.Point(291, 18)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(47, 23)
        Me.Button29.TabIndex = 43
        Me.Button29.Text = "Cari"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 17)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(116, 17)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Tabungan Sampah"
        '
        'txtBS
        '
        Me.txtBS.Enabled = False
        Me.txtBS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBS.Location = New System.Drawing.Point(203, 17)
        Me.txtBS.Name = "txtBS"
        Me.txtBS.Size = New System.Drawing.Size(82, 25)
        Me.txtBS.TabIndex = 39
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.txtPPPOB)
        Me.GroupBox4.Controls.Add(Me.Button32)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.Button33)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.txtPPOB)
        Me.GroupBox4.Location = New System.Drawing.Point(378, 416)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(346, 84)
        Me.GroupBox4.TabIndex = 144
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PPOB"
        '
        'txtPPPOB
        '
        Me.txtPPPOB.Enabled = False
        Me.txtPPPOB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPPOB.Location = New System.Drawing.Point(203, 49)
        Me.txtPPPOB.Name = "txtPPPOB"
        Me.txtPPPOB.Size = New System.Drawing.Size(82, 25)
        Me.txtPPPOB.TabIndex = 37
        '
        'Button32
        '
        Me.Button32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button32.Location = New System.Drawing.Point(293, 49)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(47, 23)
        Me.Button32.TabIndex = 42
        Me.Button32.Text = "Cari"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 48)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(112, 17)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "Pendapatan PPOB"
        '
        'Button33
        '
        Me.Button33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button33.Location = New System.Drawing.Point(291, 18)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(47, 23)
        Me.Button33.TabIndex = 43
        Me.Button33.Text = "Cari"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 17)
        Me.Label34.TabIndex = 38
        Me.Label34.Text = "Persediaan PPOB"
        '
        'txtPPOB
        '
        Me.txtPPOB.Enabled = False
        Me.txtPPOB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPOB.Location = New System.Drawing.Point(203, 17)
        Me.txtPPOB.Name = "txtPPOB"
        Me.txtPPOB.Size = New System.Drawing.Size(82, 25)
        Me.txtPPOB.TabIndex = 39
        '
        'txtBPDBali
        '
        Me.txtBPDBali.Enabled = False
        Me.txtBPDBali.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBPDBali.Location = New System.Drawing.Point(581, 507)
        Me.txtBPDBali.Name = "txtBPDBali"
        Me.txtBPDBali.Size = New System.Drawing.Size(82, 25)
        Me.txtBPDBali.TabIndex = 146
        '
        'Button34
        '
        Me.Button34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button34.Location = New System.Drawing.Point(671, 507)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(47, 23)
        Me.Button34.TabIndex = 147
        Me.Button34.Text = "Cari"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(386, 506)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 17)
        Me.Label35.TabIndex = 145
        Me.Label35.Text = "Rekening BPD Bali"
        '
        'Conected_Account
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(740, 589)
        Me.Controls.Add(Me.txtBPDBali)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBankSampah)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.GroupKoperasi)
        Me.Controls.Add(Me.chkAuto_Jurnal)
        Me.Controls.Add(Me.txtSS)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.txtByStok_ID)
        Me.Controls.Add(Me.txtSW)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtPendapatan_YMH_Diterima_ID)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSP)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtPiutang_Musiman_ID)
        Me.Controls.Add(Me.Label3)
        Me.Name = "Conected_Account"
        Me.Padding = New System.Windows.Forms.Padding(10, 60, 10, 10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Penjurnalan Otomatis"
        Me.GroupKoperasi.ResumeLayout(False)
        Me.GroupKoperasi.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBankSampah.ResumeLayout(False)
        Me.GroupBankSampah.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtKas_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPiutang_Bulanan_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPiutang_Musiman_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPendapatan_YMH_Diterima_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPendapatan_Bunga_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPendapatan_Denda_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPendapatan_Adm_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTab_Wajib_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSimpanan_S As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtByBunga_SS As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDeposito As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBy_Bunga_Deposito As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtByStok_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents txtLabaDitahan_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkAuto_Jurnal As System.Windows.Forms.CheckBox
    Friend WithEvents GroupKoperasi As System.Windows.Forms.GroupBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents txtSS As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents txtSW As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSP As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCALDATRO As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtBunga_CALDATRO As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPRK As System.Windows.Forms.TextBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDenda_PRK As System.Windows.Forms.TextBox
    Friend WithEvents txtBunga_PRK As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents txtBunga_Giro As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtMaterai_ID As System.Windows.Forms.TextBox
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtAsuransi_ID As System.Windows.Forms.TextBox
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtNotaris_ID As System.Windows.Forms.TextBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents GroupBankSampah As System.Windows.Forms.GroupBox
    Friend WithEvents txtBS_Debet As System.Windows.Forms.TextBox
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtBS As System.Windows.Forms.TextBox
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtPajak_Bunga As System.Windows.Forms.TextBox
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Splited As System.Windows.Forms.TextBox
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtTBJ_Splited As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPPPOB As System.Windows.Forms.TextBox
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPPOB As System.Windows.Forms.TextBox
    Friend WithEvents txtBPDBali As System.Windows.Forms.TextBox
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
End Class
