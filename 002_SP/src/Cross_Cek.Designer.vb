<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cross_Cek
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cross_Cek))
        Me.KK = New System.Windows.Forms.TextBox
        Me.KB = New System.Windows.Forms.TextBox
        Me.KD = New System.Windows.Forms.TextBox
        Me.AA = New System.Windows.Forms.TextBox
        Me.KW = New System.Windows.Forms.TextBox
        Me.TT = New System.Windows.Forms.TextBox
        Me.TB = New System.Windows.Forms.TextBox
        Me.DD = New System.Windows.Forms.TextBox
        Me.DB = New System.Windows.Forms.TextBox
        Me.BT = New System.Windows.Forms.TextBox
        Me.BB = New System.Windows.Forms.TextBox
        Me.RG = New System.Windows.Forms.TextBox
        Me.RR = New System.Windows.Forms.TextBox
        Me.txtDenda_PRK = New System.Windows.Forms.TextBox
        Me.RB = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnRejurnalKredit = New System.Windows.Forms.Button
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.KK1 = New System.Windows.Forms.TextBox
        Me.KB1 = New System.Windows.Forms.TextBox
        Me.KD1 = New System.Windows.Forms.TextBox
        Me.KW1 = New System.Windows.Forms.TextBox
        Me.KK2 = New System.Windows.Forms.TextBox
        Me.KB2 = New System.Windows.Forms.TextBox
        Me.KD2 = New System.Windows.Forms.TextBox
        Me.KW2 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.KK3 = New System.Windows.Forms.TextBox
        Me.KB3 = New System.Windows.Forms.TextBox
        Me.KD3 = New System.Windows.Forms.TextBox
        Me.KW3 = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnRejurnalKRK = New System.Windows.Forms.Button
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.RG1 = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.RB1 = New System.Windows.Forms.TextBox
        Me.RR1 = New System.Windows.Forms.TextBox
        Me.RG2 = New System.Windows.Forms.TextBox
        Me.RB2 = New System.Windows.Forms.TextBox
        Me.RR2 = New System.Windows.Forms.TextBox
        Me.RR3 = New System.Windows.Forms.TextBox
        Me.RB3 = New System.Windows.Forms.TextBox
        Me.RG3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnRejurnalTBS = New System.Windows.Forms.Button
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.TB1 = New System.Windows.Forms.TextBox
        Me.TT1 = New System.Windows.Forms.TextBox
        Me.TB2 = New System.Windows.Forms.TextBox
        Me.TT2 = New System.Windows.Forms.TextBox
        Me.TT3 = New System.Windows.Forms.TextBox
        Me.TB3 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.btnRejurnalCALDATRO = New System.Windows.Forms.Button
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.BB1 = New System.Windows.Forms.TextBox
        Me.BT1 = New System.Windows.Forms.TextBox
        Me.BB2 = New System.Windows.Forms.TextBox
        Me.BT2 = New System.Windows.Forms.TextBox
        Me.BT3 = New System.Windows.Forms.TextBox
        Me.BB3 = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.btnReJurnalTBJ = New System.Windows.Forms.Button
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.DB1 = New System.Windows.Forms.TextBox
        Me.DD1 = New System.Windows.Forms.TextBox
        Me.DB2 = New System.Windows.Forms.TextBox
        Me.DD2 = New System.Windows.Forms.TextBox
        Me.DD3 = New System.Windows.Forms.TextBox
        Me.DB3 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel
        Me.AM = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.AM1 = New System.Windows.Forms.TextBox
        Me.AM3 = New System.Windows.Forms.TextBox
        Me.AM2 = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.AA1 = New System.Windows.Forms.TextBox
        Me.AA2 = New System.Windows.Forms.TextBox
        Me.AA3 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtDari = New System.Windows.Forms.DateTimePicker
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnCheck = New System.Windows.Forms.Button
        Me.dtSampai = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.PB2 = New System.Windows.Forms.ProgressBar
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'KK
        '
        Me.KK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KK.Enabled = False
        Me.KK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KK.Location = New System.Drawing.Point(162, 36)
        Me.KK.Name = "KK"
        Me.KK.Size = New System.Drawing.Size(151, 25)
        Me.KK.TabIndex = 7
        '
        'KB
        '
        Me.KB.Enabled = False
        Me.KB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KB.Location = New System.Drawing.Point(162, 68)
        Me.KB.Name = "KB"
        Me.KB.Size = New System.Drawing.Size(151, 25)
        Me.KB.TabIndex = 13
        '
        'KD
        '
        Me.KD.Enabled = False
        Me.KD.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KD.Location = New System.Drawing.Point(162, 100)
        Me.KD.Name = "KD"
        Me.KD.Size = New System.Drawing.Size(151, 25)
        Me.KD.TabIndex = 15
        '
        'AA
        '
        Me.AA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AA.Enabled = False
        Me.AA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AA.Location = New System.Drawing.Point(162, 47)
        Me.AA.Name = "AA"
        Me.AA.Size = New System.Drawing.Size(151, 25)
        Me.AA.TabIndex = 17
        '
        'KW
        '
        Me.KW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KW.Enabled = False
        Me.KW.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KW.Location = New System.Drawing.Point(162, 132)
        Me.KW.Name = "KW"
        Me.KW.Size = New System.Drawing.Size(151, 25)
        Me.KW.TabIndex = 19
        '
        'TT
        '
        Me.TT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TT.Enabled = False
        Me.TT.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TT.Location = New System.Drawing.Point(162, 39)
        Me.TT.Name = "TT"
        Me.TT.Size = New System.Drawing.Size(151, 25)
        Me.TT.TabIndex = 21
        '
        'TB
        '
        Me.TB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TB.Enabled = False
        Me.TB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.Location = New System.Drawing.Point(162, 74)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(151, 25)
        Me.TB.TabIndex = 23
        '
        'DD
        '
        Me.DD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DD.Enabled = False
        Me.DD.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD.Location = New System.Drawing.Point(162, 37)
        Me.DD.Name = "DD"
        Me.DD.Size = New System.Drawing.Size(151, 25)
        Me.DD.TabIndex = 25
        '
        'DB
        '
        Me.DB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DB.Enabled = False
        Me.DB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB.Location = New System.Drawing.Point(162, 70)
        Me.DB.Name = "DB"
        Me.DB.Size = New System.Drawing.Size(151, 25)
        Me.DB.TabIndex = 27
        '
        'BT
        '
        Me.BT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BT.Enabled = False
        Me.BT.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT.Location = New System.Drawing.Point(162, 37)
        Me.BT.Name = "BT"
        Me.BT.Size = New System.Drawing.Size(151, 25)
        Me.BT.TabIndex = 43
        '
        'BB
        '
        Me.BB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BB.Enabled = False
        Me.BB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BB.Location = New System.Drawing.Point(162, 70)
        Me.BB.Name = "BB"
        Me.BB.Size = New System.Drawing.Size(151, 25)
        Me.BB.TabIndex = 45
        '
        'RG
        '
        Me.RG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RG.Enabled = False
        Me.RG.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RG.Location = New System.Drawing.Point(162, 106)
        Me.RG.Name = "RG"
        Me.RG.Size = New System.Drawing.Size(151, 25)
        Me.RG.TabIndex = 46
        '
        'RR
        '
        Me.RR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RR.Enabled = False
        Me.RR.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RR.Location = New System.Drawing.Point(162, 38)
        Me.RR.Name = "RR"
        Me.RR.Size = New System.Drawing.Size(151, 25)
        Me.RR.TabIndex = 37
        '
        'txtDenda_PRK
        '
        Me.txtDenda_PRK.Enabled = False
        Me.txtDenda_PRK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDenda_PRK.Location = New System.Drawing.Point(821, 319)
        Me.txtDenda_PRK.Name = "txtDenda_PRK"
        Me.txtDenda_PRK.Size = New System.Drawing.Size(82, 25)
        Me.txtDenda_PRK.TabIndex = 41
        Me.txtDenda_PRK.Visible = False
        '
        'RB
        '
        Me.RB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB.Enabled = False
        Me.RB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB.Location = New System.Drawing.Point(162, 72)
        Me.RB.Name = "RB"
        Me.RB.Size = New System.Drawing.Size(151, 25)
        Me.RB.TabIndex = 39
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(806, 234)
        Me.TabControl1.TabIndex = 139
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnRejurnalKredit)
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(798, 204)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Kredit"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnRejurnalKredit
        '
        Me.btnRejurnalKredit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRejurnalKredit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRejurnalKredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRejurnalKredit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRejurnalKredit.ForeColor = System.Drawing.Color.Black
        Me.btnRejurnalKredit.Image = CType(resources.GetObject("btnRejurnalKredit.Image"), System.Drawing.Image)
        Me.btnRejurnalKredit.Location = New System.Drawing.Point(690, 170)
        Me.btnRejurnalKredit.Name = "btnRejurnalKredit"
        Me.btnRejurnalKredit.Size = New System.Drawing.Size(101, 28)
        Me.btnRejurnalKredit.TabIndex = 235
        Me.btnRejurnalKredit.Text = "&Jurnal Ulang"
        Me.btnRejurnalKredit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRejurnalKredit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel5.ColumnCount = 5
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label67, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label68, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.KB, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label69, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label70, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label72, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label79, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.KK, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.KW, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.KK1, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.KB1, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.KD1, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.KW1, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.KK2, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.KB2, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.KD2, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.KW2, 3, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label66, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.KK3, 4, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.KB3, 4, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.KD3, 4, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.KW3, 4, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label65, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label71, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.KD, 1, 3)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 5
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(792, 161)
        Me.TableLayoutPanel5.TabIndex = 151
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.White
        Me.Label67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(320, 1)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(151, 31)
        Me.Label67.TabIndex = 164
        Me.Label67.Text = "Saldo"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.White
        Me.Label68.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label68.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(162, 1)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(151, 31)
        Me.Label68.TabIndex = 155
        Me.Label68.Text = "Account No"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.White
        Me.Label69.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(4, 1)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(151, 31)
        Me.Label69.TabIndex = 155
        Me.Label69.Text = "Nama"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(4, 65)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(151, 31)
        Me.Label70.TabIndex = 140
        Me.Label70.Text = "Bunga"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label72.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(4, 33)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(151, 31)
        Me.Label72.TabIndex = 134
        Me.Label72.Text = "Kredit Bulanan"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(4, 129)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(151, 31)
        Me.Label79.TabIndex = 167
        Me.Label79.Text = "Tab. Wajib"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KK1
        '
        Me.KK1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KK1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KK1.Location = New System.Drawing.Point(320, 36)
        Me.KK1.Name = "KK1"
        Me.KK1.Size = New System.Drawing.Size(151, 25)
        Me.KK1.TabIndex = 156
        Me.KK1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KB1
        '
        Me.KB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KB1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KB1.Location = New System.Drawing.Point(320, 68)
        Me.KB1.Name = "KB1"
        Me.KB1.Size = New System.Drawing.Size(151, 25)
        Me.KB1.TabIndex = 158
        Me.KB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KD1
        '
        Me.KD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KD1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KD1.Location = New System.Drawing.Point(320, 100)
        Me.KD1.Name = "KD1"
        Me.KD1.Size = New System.Drawing.Size(151, 25)
        Me.KD1.TabIndex = 160
        Me.KD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KW1
        '
        Me.KW1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KW1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KW1.Location = New System.Drawing.Point(320, 132)
        Me.KW1.Name = "KW1"
        Me.KW1.Size = New System.Drawing.Size(151, 25)
        Me.KW1.TabIndex = 165
        Me.KW1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KK2
        '
        Me.KK2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KK2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KK2.Location = New System.Drawing.Point(478, 36)
        Me.KK2.Name = "KK2"
        Me.KK2.Size = New System.Drawing.Size(151, 25)
        Me.KK2.TabIndex = 157
        Me.KK2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KB2
        '
        Me.KB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KB2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KB2.Location = New System.Drawing.Point(478, 68)
        Me.KB2.Name = "KB2"
        Me.KB2.Size = New System.Drawing.Size(151, 25)
        Me.KB2.TabIndex = 159
        Me.KB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KD2
        '
        Me.KD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KD2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KD2.Location = New System.Drawing.Point(478, 100)
        Me.KD2.Name = "KD2"
        Me.KD2.Size = New System.Drawing.Size(151, 25)
        Me.KD2.TabIndex = 161
        Me.KD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KW2
        '
        Me.KW2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KW2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KW2.Location = New System.Drawing.Point(478, 132)
        Me.KW2.Name = "KW2"
        Me.KW2.Size = New System.Drawing.Size(151, 25)
        Me.KW2.TabIndex = 167
        Me.KW2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.White
        Me.Label66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(478, 1)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(151, 31)
        Me.Label66.TabIndex = 165
        Me.Label66.Text = "Saldo Neraca"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KK3
        '
        Me.KK3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KK3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KK3.Location = New System.Drawing.Point(636, 36)
        Me.KK3.Name = "KK3"
        Me.KK3.Size = New System.Drawing.Size(152, 25)
        Me.KK3.TabIndex = 148
        Me.KK3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KB3
        '
        Me.KB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KB3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KB3.Location = New System.Drawing.Point(636, 68)
        Me.KB3.Name = "KB3"
        Me.KB3.Size = New System.Drawing.Size(152, 25)
        Me.KB3.TabIndex = 150
        Me.KB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KD3
        '
        Me.KD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KD3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KD3.Location = New System.Drawing.Point(636, 100)
        Me.KD3.Name = "KD3"
        Me.KD3.Size = New System.Drawing.Size(152, 25)
        Me.KD3.TabIndex = 152
        Me.KD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KW3
        '
        Me.KW3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KW3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KW3.Location = New System.Drawing.Point(636, 132)
        Me.KW3.Name = "KW3"
        Me.KW3.Size = New System.Drawing.Size(152, 25)
        Me.KW3.TabIndex = 163
        Me.KW3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.White
        Me.Label65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(636, 1)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(152, 31)
        Me.Label65.TabIndex = 166
        Me.Label65.Text = "Selisih"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(4, 97)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(151, 31)
        Me.Label71.TabIndex = 136
        Me.Label71.Text = "Denda"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnRejurnalKRK)
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage3.Controls.Add(Me.txtDenda_PRK)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(798, 204)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Rekening Koran"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnRejurnalKRK
        '
        Me.btnRejurnalKRK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRejurnalKRK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRejurnalKRK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRejurnalKRK.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRejurnalKRK.ForeColor = System.Drawing.Color.Black
        Me.btnRejurnalKRK.Image = CType(resources.GetObject("btnRejurnalKRK.Image"), System.Drawing.Image)
        Me.btnRejurnalKRK.Location = New System.Drawing.Point(690, 170)
        Me.btnRejurnalKRK.Name = "btnRejurnalKRK"
        Me.btnRejurnalKRK.Size = New System.Drawing.Size(101, 28)
        Me.btnRejurnalKRK.TabIndex = 236
        Me.btnRejurnalKRK.Text = "&Jurnal Ulang"
        Me.btnRejurnalKRK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRejurnalKRK.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 5
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.RG, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label6, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label8, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label80, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.RB, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.RG1, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.RR, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label81, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label82, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label83, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.RB1, 2, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.RR1, 2, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.RG2, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.RB2, 3, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.RR2, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.RR3, 4, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.RB3, 4, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.RG3, 4, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label5, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label1, 4, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 4
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(792, 137)
        Me.TableLayoutPanel6.TabIndex = 151
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(320, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 33)
        Me.Label6.TabIndex = 164
        Me.Label6.Text = "Saldo"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(162, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 33)
        Me.Label8.TabIndex = 155
        Me.Label8.Text = "Account No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.White
        Me.Label80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(4, 1)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(151, 33)
        Me.Label80.TabIndex = 155
        Me.Label80.Text = "Nama"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RG1
        '
        Me.RG1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RG1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RG1.Location = New System.Drawing.Point(320, 106)
        Me.RG1.Name = "RG1"
        Me.RG1.Size = New System.Drawing.Size(151, 25)
        Me.RG1.TabIndex = 160
        Me.RG1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label81
        '
        Me.Label81.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(4, 103)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(151, 33)
        Me.Label81.TabIndex = 140
        Me.Label81.Text = "Bunga Giro"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(4, 69)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(151, 33)
        Me.Label82.TabIndex = 136
        Me.Label82.Text = "Bunga RC"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(4, 35)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(151, 33)
        Me.Label83.TabIndex = 134
        Me.Label83.Text = "Rekening Koran"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RB1
        '
        Me.RB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1.Location = New System.Drawing.Point(320, 72)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(151, 25)
        Me.RB1.TabIndex = 158
        Me.RB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RR1
        '
        Me.RR1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RR1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RR1.Location = New System.Drawing.Point(320, 38)
        Me.RR1.Name = "RR1"
        Me.RR1.Size = New System.Drawing.Size(151, 25)
        Me.RR1.TabIndex = 156
        Me.RR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RG2
        '
        Me.RG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RG2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RG2.Location = New System.Drawing.Point(478, 106)
        Me.RG2.Name = "RG2"
        Me.RG2.Size = New System.Drawing.Size(151, 25)
        Me.RG2.TabIndex = 161
        Me.RG2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RB2
        '
        Me.RB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2.Location = New System.Drawing.Point(478, 72)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(151, 25)
        Me.RB2.TabIndex = 159
        Me.RB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RR2
        '
        Me.RR2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RR2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RR2.Location = New System.Drawing.Point(478, 38)
        Me.RR2.Name = "RR2"
        Me.RR2.Size = New System.Drawing.Size(151, 25)
        Me.RR2.TabIndex = 157
        Me.RR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RR3
        '
        Me.RR3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RR3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RR3.Location = New System.Drawing.Point(636, 38)
        Me.RR3.Name = "RR3"
        Me.RR3.Size = New System.Drawing.Size(152, 25)
        Me.RR3.TabIndex = 148
        Me.RR3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RB3
        '
        Me.RB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB3.Location = New System.Drawing.Point(636, 72)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(152, 25)
        Me.RB3.TabIndex = 150
        Me.RB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RG3
        '
        Me.RG3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RG3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RG3.Location = New System.Drawing.Point(636, 106)
        Me.RG3.Name = "RG3"
        Me.RG3.Size = New System.Drawing.Size(152, 25)
        Me.RG3.TabIndex = 152
        Me.RG3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(478, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 33)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "Saldo Neraca"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(636, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 33)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "Selisih"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnRejurnalTBS)
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(798, 204)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tabungan"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnRejurnalTBS
        '
        Me.btnRejurnalTBS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRejurnalTBS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRejurnalTBS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRejurnalTBS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRejurnalTBS.ForeColor = System.Drawing.Color.Black
        Me.btnRejurnalTBS.Image = CType(resources.GetObject("btnRejurnalTBS.Image"), System.Drawing.Image)
        Me.btnRejurnalTBS.Location = New System.Drawing.Point(690, 170)
        Me.btnRejurnalTBS.Name = "btnRejurnalTBS"
        Me.btnRejurnalTBS.Size = New System.Drawing.Size(101, 28)
        Me.btnRejurnalTBS.TabIndex = 237
        Me.btnRejurnalTBS.Text = "&Jurnal Ulang"
        Me.btnRejurnalTBS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRejurnalTBS.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel7.ColumnCount = 5
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.TT, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TB, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label23, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label24, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label90, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label92, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label93, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TB1, 2, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.TT1, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TB2, 3, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.TT2, 3, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TT3, 4, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TB3, 4, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.Label22, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label21, 4, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(792, 106)
        Me.TableLayoutPanel7.TabIndex = 152
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(320, 1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(151, 34)
        Me.Label23.TabIndex = 164
        Me.Label23.Text = "Saldo"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.White
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(162, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(151, 34)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "Account No"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.White
        Me.Label90.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(4, 1)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(151, 34)
        Me.Label90.TabIndex = 155
        Me.Label90.Text = "Nama"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label92.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(4, 71)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(151, 34)
        Me.Label92.TabIndex = 136
        Me.Label92.Text = "Bunga"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label93
        '
        Me.Label93.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(4, 36)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(151, 34)
        Me.Label93.TabIndex = 134
        Me.Label93.Text = "Tabungan"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB1
        '
        Me.TB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TB1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB1.Location = New System.Drawing.Point(320, 74)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(151, 25)
        Me.TB1.TabIndex = 158
        Me.TB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TT1
        '
        Me.TT1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TT1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TT1.Location = New System.Drawing.Point(320, 39)
        Me.TT1.Name = "TT1"
        Me.TT1.Size = New System.Drawing.Size(151, 25)
        Me.TT1.TabIndex = 156
        Me.TT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB2
        '
        Me.TB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TB2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB2.Location = New System.Drawing.Point(478, 74)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(151, 25)
        Me.TB2.TabIndex = 159
        Me.TB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TT2
        '
        Me.TT2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TT2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TT2.Location = New System.Drawing.Point(478, 39)
        Me.TT2.Name = "TT2"
        Me.TT2.Size = New System.Drawing.Size(151, 25)
        Me.TT2.TabIndex = 157
        Me.TT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TT3
        '
        Me.TT3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TT3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TT3.Location = New System.Drawing.Point(636, 39)
        Me.TT3.Name = "TT3"
        Me.TT3.Size = New System.Drawing.Size(152, 25)
        Me.TT3.TabIndex = 148
        Me.TT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB3
        '
        Me.TB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TB3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB3.Location = New System.Drawing.Point(636, 74)
        Me.TB3.Name = "TB3"
        Me.TB3.Size = New System.Drawing.Size(152, 25)
        Me.TB3.TabIndex = 150
        Me.TB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(478, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(151, 34)
        Me.Label22.TabIndex = 165
        Me.Label22.Text = "Saldo Neraca"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(636, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(152, 34)
        Me.Label21.TabIndex = 166
        Me.Label21.Text = "Selisih"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnRejurnalCALDATRO)
        Me.TabPage5.Controls.Add(Me.TableLayoutPanel8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 26)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(798, 204)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Tabungan Berjangka"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnRejurnalCALDATRO
        '
        Me.btnRejurnalCALDATRO.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnRejurnalCALDATRO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRejurnalCALDATRO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRejurnalCALDATRO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRejurnalCALDATRO.ForeColor = System.Drawing.Color.Black
        Me.btnRejurnalCALDATRO.Image = CType(resources.GetObject("btnRejurnalCALDATRO.Image"), System.Drawing.Image)
        Me.btnRejurnalCALDATRO.Location = New System.Drawing.Point(690, 170)
        Me.btnRejurnalCALDATRO.Name = "btnRejurnalCALDATRO"
        Me.btnRejurnalCALDATRO.Size = New System.Drawing.Size(101, 28)
        Me.btnRejurnalCALDATRO.TabIndex = 238
        Me.btnRejurnalCALDATRO.Text = "&Jurnal Ulang"
        Me.btnRejurnalCALDATRO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRejurnalCALDATRO.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 5
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Label2, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label10, 4, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.BT, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.BB, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label91, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label100, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label101, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label102, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label103, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.BB1, 2, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.BT1, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.BB2, 3, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.BT2, 3, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.BT3, 4, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.BB3, 4, 2)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 3
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(792, 100)
        Me.TableLayoutPanel8.TabIndex = 153
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(478, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 32)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "Saldo Neraca"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(636, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 32)
        Me.Label10.TabIndex = 165
        Me.Label10.Text = "Selisih"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.White
        Me.Label91.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(320, 1)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(151, 32)
        Me.Label91.TabIndex = 164
        Me.Label91.Text = "Saldo"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.White
        Me.Label100.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(162, 1)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(151, 32)
        Me.Label100.TabIndex = 155
        Me.Label100.Text = "Account No"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.White
        Me.Label101.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(4, 1)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(151, 32)
        Me.Label101.TabIndex = 155
        Me.Label101.Text = "Nama"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label102
        '
        Me.Label102.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(4, 67)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(151, 32)
        Me.Label102.TabIndex = 136
        Me.Label102.Text = "Bunga"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label103
        '
        Me.Label103.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(4, 34)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(151, 32)
        Me.Label103.TabIndex = 134
        Me.Label103.Text = "T. Berjangka"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BB1
        '
        Me.BB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BB1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BB1.Location = New System.Drawing.Point(320, 70)
        Me.BB1.Name = "BB1"
        Me.BB1.Size = New System.Drawing.Size(151, 25)
        Me.BB1.TabIndex = 158
        Me.BB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT1
        '
        Me.BT1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BT1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT1.Location = New System.Drawing.Point(320, 37)
        Me.BT1.Name = "BT1"
        Me.BT1.Size = New System.Drawing.Size(151, 25)
        Me.BT1.TabIndex = 156
        Me.BT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BB2
        '
        Me.BB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BB2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BB2.Location = New System.Drawing.Point(478, 70)
        Me.BB2.Name = "BB2"
        Me.BB2.Size = New System.Drawing.Size(151, 25)
        Me.BB2.TabIndex = 159
        Me.BB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT2
        '
        Me.BT2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BT2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT2.Location = New System.Drawing.Point(478, 37)
        Me.BT2.Name = "BT2"
        Me.BT2.Size = New System.Drawing.Size(151, 25)
        Me.BT2.TabIndex = 157
        Me.BT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BT3
        '
        Me.BT3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BT3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT3.Location = New System.Drawing.Point(636, 37)
        Me.BT3.Name = "BT3"
        Me.BT3.Size = New System.Drawing.Size(152, 25)
        Me.BT3.TabIndex = 148
        Me.BT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BB3
        '
        Me.BB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BB3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BB3.Location = New System.Drawing.Point(636, 70)
        Me.BB3.Name = "BB3"
        Me.BB3.Size = New System.Drawing.Size(152, 25)
        Me.BB3.TabIndex = 150
        Me.BB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.btnReJurnalTBJ)
        Me.TabPage6.Controls.Add(Me.TableLayoutPanel9)
        Me.TabPage6.Location = New System.Drawing.Point(4, 26)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(798, 204)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Deposito"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'btnReJurnalTBJ
        '
        Me.btnReJurnalTBJ.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReJurnalTBJ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReJurnalTBJ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReJurnalTBJ.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReJurnalTBJ.ForeColor = System.Drawing.Color.Black
        Me.btnReJurnalTBJ.Image = CType(resources.GetObject("btnReJurnalTBJ.Image"), System.Drawing.Image)
        Me.btnReJurnalTBJ.Location = New System.Drawing.Point(690, 170)
        Me.btnReJurnalTBJ.Name = "btnReJurnalTBJ"
        Me.btnReJurnalTBJ.Size = New System.Drawing.Size(101, 28)
        Me.btnReJurnalTBJ.TabIndex = 239
        Me.btnReJurnalTBJ.Text = "&Jurnal Ulang"
        Me.btnReJurnalTBJ.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReJurnalTBJ.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel9.ColumnCount = 5
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.DD, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.DB, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label110, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label111, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label112, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label113, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label114, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.DB1, 2, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.DD1, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.DB2, 3, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.DD2, 3, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.DD3, 4, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.DB3, 4, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.Label20, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label19, 4, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 3
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(792, 100)
        Me.TableLayoutPanel9.TabIndex = 153
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.White
        Me.Label110.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label110.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(320, 1)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(151, 32)
        Me.Label110.TabIndex = 164
        Me.Label110.Text = "Saldo"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.White
        Me.Label111.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(162, 1)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(151, 32)
        Me.Label111.TabIndex = 155
        Me.Label111.Text = "Account No"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.White
        Me.Label112.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label112.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(4, 1)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(151, 32)
        Me.Label112.TabIndex = 155
        Me.Label112.Text = "Nama"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Me.Label113.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label113.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(4, 67)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(151, 32)
        Me.Label113.TabIndex = 136
        Me.Label113.Text = "Bunga"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Me.Label114.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label114.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(4, 34)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(151, 32)
        Me.Label114.TabIndex = 134
        Me.Label114.Text = "Deposito"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DB1
        '
        Me.DB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DB1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB1.Location = New System.Drawing.Point(320, 70)
        Me.DB1.Name = "DB1"
        Me.DB1.Size = New System.Drawing.Size(151, 25)
        Me.DB1.TabIndex = 158
        Me.DB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DD1
        '
        Me.DD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DD1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD1.Location = New System.Drawing.Point(320, 37)
        Me.DD1.Name = "DD1"
        Me.DD1.Size = New System.Drawing.Size(151, 25)
        Me.DD1.TabIndex = 156
        Me.DD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DB2
        '
        Me.DB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DB2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB2.Location = New System.Drawing.Point(478, 70)
        Me.DB2.Name = "DB2"
        Me.DB2.Size = New System.Drawing.Size(151, 25)
        Me.DB2.TabIndex = 159
        Me.DB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DD2
        '
        Me.DD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DD2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD2.Location = New System.Drawing.Point(478, 37)
        Me.DD2.Name = "DD2"
        Me.DD2.Size = New System.Drawing.Size(151, 25)
        Me.DD2.TabIndex = 157
        Me.DD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DD3
        '
        Me.DD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DD3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD3.Location = New System.Drawing.Point(636, 37)
        Me.DD3.Name = "DD3"
        Me.DD3.Size = New System.Drawing.Size(152, 25)
        Me.DD3.TabIndex = 148
        Me.DD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DB3
        '
        Me.DB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DB3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB3.Location = New System.Drawing.Point(636, 70)
        Me.DB3.Name = "DB3"
        Me.DB3.Size = New System.Drawing.Size(152, 25)
        Me.DB3.TabIndex = 150
        Me.DB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(478, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(151, 32)
        Me.Label20.TabIndex = 165
        Me.Label20.Text = "Saldo Neraca"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(636, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(152, 32)
        Me.Label19.TabIndex = 166
        Me.Label19.Text = "Selisih"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TableLayoutPanel10)
        Me.TabPage7.Location = New System.Drawing.Point(4, 26)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(798, 204)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Administrasi"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel10.ColumnCount = 5
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.AM, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.AM1, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.AM3, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.AM2, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.AA, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label121, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label122, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label123, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label125, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.AA1, 2, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.AA2, 3, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.AA3, 4, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label12, 3, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label11, 4, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 3
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(792, 109)
        Me.TableLayoutPanel10.TabIndex = 154
        '
        'AM
        '
        Me.AM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AM.Enabled = False
        Me.AM.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AM.Location = New System.Drawing.Point(162, 79)
        Me.AM.Name = "AM"
        Me.AM.Size = New System.Drawing.Size(151, 25)
        Me.AM.TabIndex = 167
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(151, 32)
        Me.Label9.TabIndex = 168
        Me.Label9.Text = "Materai"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AM1
        '
        Me.AM1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AM1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AM1.Location = New System.Drawing.Point(320, 79)
        Me.AM1.Name = "AM1"
        Me.AM1.Size = New System.Drawing.Size(151, 25)
        Me.AM1.TabIndex = 170
        Me.AM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AM3
        '
        Me.AM3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AM3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AM3.Location = New System.Drawing.Point(636, 79)
        Me.AM3.Name = "AM3"
        Me.AM3.Size = New System.Drawing.Size(152, 25)
        Me.AM3.TabIndex = 171
        Me.AM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AM2
        '
        Me.AM2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AM2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AM2.Location = New System.Drawing.Point(478, 79)
        Me.AM2.Name = "AM2"
        Me.AM2.Size = New System.Drawing.Size(151, 25)
        Me.AM2.TabIndex = 169
        Me.AM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label121
        '
        Me.Label121.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label121.BackColor = System.Drawing.Color.White
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(320, 1)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(151, 42)
        Me.Label121.TabIndex = 164
        Me.Label121.Text = "Nilai Transaksi"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.White
        Me.Label122.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(162, 1)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(151, 42)
        Me.Label122.TabIndex = 155
        Me.Label122.Text = "Account No"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.White
        Me.Label123.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(4, 1)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(151, 42)
        Me.Label123.TabIndex = 155
        Me.Label123.Text = "Nama"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label125
        '
        Me.Label125.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label125.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(4, 44)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(151, 31)
        Me.Label125.TabIndex = 134
        Me.Label125.Text = "Administrasi"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AA1
        '
        Me.AA1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AA1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AA1.Location = New System.Drawing.Point(320, 47)
        Me.AA1.Name = "AA1"
        Me.AA1.Size = New System.Drawing.Size(151, 25)
        Me.AA1.TabIndex = 156
        Me.AA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AA2
        '
        Me.AA2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AA2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AA2.Location = New System.Drawing.Point(478, 47)
        Me.AA2.Name = "AA2"
        Me.AA2.Size = New System.Drawing.Size(151, 25)
        Me.AA2.TabIndex = 157
        Me.AA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AA3
        '
        Me.AA3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AA3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AA3.Location = New System.Drawing.Point(636, 47)
        Me.AA3.Name = "AA3"
        Me.AA3.Size = New System.Drawing.Size(152, 25)
        Me.AA3.TabIndex = 148
        Me.AA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(478, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 42)
        Me.Label12.TabIndex = 165
        Me.Label12.Text = "Nilai Jurnal"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(636, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 42)
        Me.Label11.TabIndex = 166
        Me.Label11.Text = "Selisih"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(438, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 27)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "Kredit"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(351, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 27)
        Me.Label13.TabIndex = 146
        Me.Label13.Text = "Debet"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox13
        '
        Me.TextBox13.Enabled = False
        Me.TextBox13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(438, 67)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(81, 25)
        Me.TextBox13.TabIndex = 149
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.Enabled = False
        Me.TextBox14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(438, 99)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(81, 25)
        Me.TextBox14.TabIndex = 151
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox15
        '
        Me.TextBox15.Enabled = False
        Me.TextBox15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(438, 131)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(81, 25)
        Me.TextBox15.TabIndex = 153
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.Enabled = False
        Me.TextBox16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(351, 67)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(81, 25)
        Me.TextBox16.TabIndex = 148
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox17
        '
        Me.TextBox17.Enabled = False
        Me.TextBox17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(351, 131)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(81, 25)
        Me.TextBox17.TabIndex = 152
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 8
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50187!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50187!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label25, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox18, 7, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox19, 7, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox20, 7, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label26, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox21, 6, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox22, 6, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox23, 6, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox13, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox14, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox15, 5, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox16, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox24, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox17, 4, 4)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(145, 54)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(697, 162)
        Me.TableLayoutPanel2.TabIndex = 150
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(612, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 27)
        Me.Label25.TabIndex = 162
        Me.Label25.Text = "Kredit"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox18
        '
        Me.TextBox18.Enabled = False
        Me.TextBox18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(612, 67)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(81, 25)
        Me.TextBox18.TabIndex = 157
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox19
        '
        Me.TextBox19.Enabled = False
        Me.TextBox19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(612, 99)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(81, 25)
        Me.TextBox19.TabIndex = 159
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox20
        '
        Me.TextBox20.Enabled = False
        Me.TextBox20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(612, 131)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(81, 25)
        Me.TextBox20.TabIndex = 161
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(525, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 27)
        Me.Label26.TabIndex = 163
        Me.Label26.Text = "Debet"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox21
        '
        Me.TextBox21.Enabled = False
        Me.TextBox21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(525, 67)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(81, 25)
        Me.TextBox21.TabIndex = 156
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.Enabled = False
        Me.TextBox22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(525, 99)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(81, 25)
        Me.TextBox22.TabIndex = 158
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.Enabled = False
        Me.TextBox23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(525, 131)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(81, 25)
        Me.TextBox23.TabIndex = 160
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.Enabled = False
        Me.TextBox24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(351, 99)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(81, 25)
        Me.TextBox24.TabIndex = 150
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox25
        '
        Me.TextBox25.Enabled = False
        Me.TextBox25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(57, 88)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(82, 25)
        Me.TextBox25.TabIndex = 135
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 91)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(43, 17)
        Me.Label27.TabIndex = 134
        Me.Label27.Text = "Pokok"
        '
        'TextBox26
        '
        Me.TextBox26.Enabled = False
        Me.TextBox26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(57, 153)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(82, 25)
        Me.TextBox26.TabIndex = 141
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 122)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 17)
        Me.Label28.TabIndex = 136
        Me.Label28.Text = "Wajib"
        '
        'TextBox27
        '
        Me.TextBox27.Enabled = False
        Me.TextBox27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(57, 119)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(82, 25)
        Me.TextBox27.TabIndex = 137
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 156)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 17)
        Me.Label29.TabIndex = 140
        Me.Label29.Text = "Khusus"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 8
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50187!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50187!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label37, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label38, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label39, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label40, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox1, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label42, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label43, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label44, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox2, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox3, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox4, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox5, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox6, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox7, 3, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox8, 3, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox9, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label45, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label46, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label47, 7, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox10, 7, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox11, 7, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox12, 7, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label48, 6, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox28, 6, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox29, 6, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox30, 6, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label49, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label50, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox31, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox32, 5, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox33, 5, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox34, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox35, 4, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox36, 4, 4)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(6, 21)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(901, 162)
        Me.TableLayoutPanel3.TabIndex = 150
        '
        'Label37
        '
        Me.Label37.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label37, 2)
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(676, 1)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(221, 31)
        Me.Label37.TabIndex = 166
        Me.Label37.Text = "Selisih"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label38, 2)
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(452, 1)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(217, 31)
        Me.Label38.TabIndex = 165
        Me.Label38.Text = "Nilai Jurnal"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label39, 2)
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(228, 1)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(217, 31)
        Me.Label39.TabIndex = 164
        Me.Label39.Text = "Nilai Transaksi"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.White
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(116, 1)
        Me.Label40.Name = "Label40"
        Me.TableLayoutPanel3.SetRowSpan(Me.Label40, 2)
        Me.Label40.Size = New System.Drawing.Size(105, 63)
        Me.Label40.TabIndex = 155
        Me.Label40.Text = "Account No"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 1)
        Me.Label41.Name = "Label41"
        Me.TableLayoutPanel3.SetRowSpan(Me.Label41, 2)
        Me.Label41.Size = New System.Drawing.Size(105, 63)
        Me.Label41.TabIndex = 155
        Me.Label41.Text = "Nama"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(228, 132)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(105, 25)
        Me.TextBox1.TabIndex = 160
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(4, 129)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(105, 32)
        Me.Label42.TabIndex = 140
        Me.Label42.Text = "Khusus"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(4, 97)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(105, 31)
        Me.Label43.TabIndex = 136
        Me.Label43.Text = "Wajib"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(4, 65)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(105, 31)
        Me.Label44.TabIndex = 134
        Me.Label44.Text = "Pokok"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(116, 68)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(105, 25)
        Me.TextBox2.TabIndex = 135
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(116, 132)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(105, 25)
        Me.TextBox3.TabIndex = 141
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(228, 100)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(105, 25)
        Me.TextBox4.TabIndex = 158
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(228, 68)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(105, 25)
        Me.TextBox5.TabIndex = 156
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(116, 100)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(105, 25)
        Me.TextBox6.TabIndex = 137
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(340, 132)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(105, 25)
        Me.TextBox7.TabIndex = 161
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(340, 100)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(105, 25)
        Me.TextBox8.TabIndex = 159
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(340, 68)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(105, 25)
        Me.TextBox9.TabIndex = 157
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(228, 33)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(105, 31)
        Me.Label45.TabIndex = 154
        Me.Label45.Text = "Debet"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(340, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(105, 31)
        Me.Label46.TabIndex = 155
        Me.Label46.Text = "Kredit"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(788, 33)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(109, 31)
        Me.Label47.TabIndex = 162
        Me.Label47.Text = "Kredit"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(788, 68)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(109, 25)
        Me.TextBox10.TabIndex = 157
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(788, 100)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(109, 25)
        Me.TextBox11.TabIndex = 159
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(788, 132)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(109, 25)
        Me.TextBox12.TabIndex = 161
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(676, 33)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(105, 31)
        Me.Label48.TabIndex = 163
        Me.Label48.Text = "Debet"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox28
        '
        Me.TextBox28.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(676, 68)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(105, 25)
        Me.TextBox28.TabIndex = 156
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox29
        '
        Me.TextBox29.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(676, 100)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(105, 25)
        Me.TextBox29.TabIndex = 158
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox30
        '
        Me.TextBox30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(676, 132)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(105, 25)
        Me.TextBox30.TabIndex = 160
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(564, 33)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(105, 31)
        Me.Label49.TabIndex = 147
        Me.Label49.Text = "Kredit"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(452, 33)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(105, 31)
        Me.Label50.TabIndex = 146
        Me.Label50.Text = "Debet"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox31
        '
        Me.TextBox31.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(564, 68)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(105, 25)
        Me.TextBox31.TabIndex = 149
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(564, 100)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(105, 25)
        Me.TextBox32.TabIndex = 151
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox33
        '
        Me.TextBox33.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(564, 132)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(105, 25)
        Me.TextBox33.TabIndex = 153
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox34
        '
        Me.TextBox34.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(452, 68)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(105, 25)
        Me.TextBox34.TabIndex = 148
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(452, 100)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(105, 25)
        Me.TextBox35.TabIndex = 150
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox36.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(452, 132)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(105, 25)
        Me.TextBox36.TabIndex = 152
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 8
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.49938!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50187!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.50187!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label51, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label52, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label53, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label54, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label55, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox37, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label56, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label57, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label58, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox38, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox39, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox40, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox41, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox42, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox43, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox44, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox45, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label59, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label60, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label61, 7, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox46, 7, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox47, 7, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox48, 7, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label62, 6, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox49, 6, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox50, 6, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox51, 6, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label63, 5, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label64, 4, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox52, 5, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox53, 5, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox54, 5, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox55, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox56, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox57, 4, 4)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(6, 21)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(901, 162)
        Me.TableLayoutPanel4.TabIndex = 150
        '
        'Label51
        '
        Me.Label51.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label51, 2)
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(676, 1)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(221, 31)
        Me.Label51.TabIndex = 166
        Me.Label51.Text = "Selisih"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label52, 2)
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(452, 1)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(217, 31)
        Me.Label52.TabIndex = 165
        Me.Label52.Text = "Nilai Jurnal"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.SetColumnSpan(Me.Label53, 2)
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(228, 1)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(217, 31)
        Me.Label53.TabIndex = 164
        Me.Label53.Text = "Nilai Transaksi"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(116, 1)
        Me.Label54.Name = "Label54"
        Me.TableLayoutPanel4.SetRowSpan(Me.Label54, 2)
        Me.Label54.Size = New System.Drawing.Size(105, 63)
        Me.Label54.TabIndex = 155
        Me.Label54.Text = "Account No"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.White
        Me.Label55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(4, 1)
        Me.Label55.Name = "Label55"
        Me.TableLayoutPanel4.SetRowSpan(Me.Label55, 2)
        Me.Label55.Size = New System.Drawing.Size(105, 63)
        Me.Label55.TabIndex = 155
        Me.Label55.Text = "Nama"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox37
        '
        Me.TextBox37.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox37.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(228, 132)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(105, 25)
        Me.TextBox37.TabIndex = 160
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(4, 129)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(105, 32)
        Me.Label56.TabIndex = 140
        Me.Label56.Text = "Khusus"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 97)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(105, 31)
        Me.Label57.TabIndex = 136
        Me.Label57.Text = "Wajib"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(4, 65)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(105, 31)
        Me.Label58.TabIndex = 134
        Me.Label58.Text = "Pokok"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox38
        '
        Me.TextBox38.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(116, 68)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(105, 25)
        Me.TextBox38.TabIndex = 135
        '
        'TextBox39
        '
        Me.TextBox39.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(116, 132)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(105, 25)
        Me.TextBox39.TabIndex = 141
        '
        'TextBox40
        '
        Me.TextBox40.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(228, 100)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(105, 25)
        Me.TextBox40.TabIndex = 158
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox41
        '
        Me.TextBox41.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(228, 68)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(105, 25)
        Me.TextBox41.TabIndex = 156
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox42
        '
        Me.TextBox42.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox42.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(116, 100)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(105, 25)
        Me.TextBox42.TabIndex = 137
        '
        'TextBox43
        '
        Me.TextBox43.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox43.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(340, 132)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(105, 25)
        Me.TextBox43.TabIndex = 161
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox44
        '
        Me.TextBox44.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(340, 100)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(105, 25)
        Me.TextBox44.TabIndex = 159
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox45
        '
        Me.TextBox45.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(340, 68)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(105, 25)
        Me.TextBox45.TabIndex = 157
        Me.TextBox45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label59
        '
        Me.Label59.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(228, 33)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(105, 31)
        Me.Label59.TabIndex = 154
        Me.Label59.Text = "Debet"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(340, 33)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(105, 31)
        Me.Label60.TabIndex = 155
        Me.Label60.Text = "Kredit"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(788, 33)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(109, 31)
        Me.Label61.TabIndex = 162
        Me.Label61.Text = "Kredit"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox46
        '
        Me.TextBox46.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox46.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(788, 68)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(109, 25)
        Me.TextBox46.TabIndex = 157
        Me.TextBox46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox47
        '
        Me.TextBox47.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox47.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(788, 100)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(109, 25)
        Me.TextBox47.TabIndex = 159
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox48
        '
        Me.TextBox48.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox48.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(788, 132)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(109, 25)
        Me.TextBox48.TabIndex = 161
        Me.TextBox48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(676, 33)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(105, 31)
        Me.Label62.TabIndex = 163
        Me.Label62.Text = "Debet"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox49
        '
        Me.TextBox49.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox49.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(676, 68)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(105, 25)
        Me.TextBox49.TabIndex = 156
        Me.TextBox49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox50
        '
        Me.TextBox50.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox50.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(676, 100)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(105, 25)
        Me.TextBox50.TabIndex = 158
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox51
        '
        Me.TextBox51.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox51.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.Location = New System.Drawing.Point(676, 132)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(105, 25)
        Me.TextBox51.TabIndex = 160
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(564, 33)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(105, 31)
        Me.Label63.TabIndex = 147
        Me.Label63.Text = "Kredit"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label64
        '
        Me.Label64.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(452, 33)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(105, 31)
        Me.Label64.TabIndex = 146
        Me.Label64.Text = "Debet"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox52
        '
        Me.TextBox52.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox52.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(564, 68)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(105, 25)
        Me.TextBox52.TabIndex = 149
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox53
        '
        Me.TextBox53.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox53.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.Location = New System.Drawing.Point(564, 100)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(105, 25)
        Me.TextBox53.TabIndex = 151
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox54
        '
        Me.TextBox54.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox54.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.Location = New System.Drawing.Point(564, 132)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(105, 25)
        Me.TextBox54.TabIndex = 153
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox55
        '
        Me.TextBox55.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox55.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(452, 68)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(105, 25)
        Me.TextBox55.TabIndex = 148
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox56
        '
        Me.TextBox56.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox56.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(452, 100)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(105, 25)
        Me.TextBox56.TabIndex = 150
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox57
        '
        Me.TextBox57.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox57.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(452, 132)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(105, 25)
        Me.TextBox57.TabIndex = 152
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.dtDari)
        Me.GroupBox.Controls.Add(Me.btnClose)
        Me.GroupBox.Controls.Add(Me.btnCheck)
        Me.GroupBox.Controls.Add(Me.dtSampai)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Location = New System.Drawing.Point(274, 306)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(525, 69)
        Me.GroupBox.TabIndex = 148
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Periode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 17)
        Me.Label3.TabIndex = 225
        Me.Label3.Text = "Dari"
        '
        'dtDari
        '
        Me.dtDari.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDari.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDari.Location = New System.Drawing.Point(55, 19)
        Me.dtDari.Name = "dtDari"
        Me.dtDari.Size = New System.Drawing.Size(103, 25)
        Me.dtDari.TabIndex = 224
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(429, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 44)
        Me.btnClose.TabIndex = 154
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCheck
        '
        Me.btnCheck.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheck.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck.ForeColor = System.Drawing.Color.Black
        Me.btnCheck.Image = CType(resources.GetObject("btnCheck.Image"), System.Drawing.Image)
        Me.btnCheck.Location = New System.Drawing.Point(336, 12)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(87, 44)
        Me.btnCheck.TabIndex = 223
        Me.btnCheck.Text = "CHECK"
        Me.btnCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'dtSampai
        '
        Me.dtSampai.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtSampai.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtSampai.Location = New System.Drawing.Point(221, 19)
        Me.dtSampai.Name = "dtSampai"
        Me.dtSampai.Size = New System.Drawing.Size(113, 25)
        Me.dtSampai.TabIndex = 151
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(164, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 17)
        Me.Label7.TabIndex = 147
        Me.Label7.Text = "Sampai"
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(7, 261)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(792, 39)
        Me.PB.TabIndex = 224
        '
        'PB2
        '
        Me.PB2.Location = New System.Drawing.Point(7, 236)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(792, 19)
        Me.PB2.TabIndex = 225
        '
        'Cross_Cek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(806, 383)
        Me.ControlBox = False
        Me.Controls.Add(Me.PB2)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Cross_Cek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CROSS CHECK"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KK As System.Windows.Forms.TextBox
    Friend WithEvents KB As System.Windows.Forms.TextBox
    Friend WithEvents KD As System.Windows.Forms.TextBox
    Friend WithEvents AA As System.Windows.Forms.TextBox
    Friend WithEvents KW As System.Windows.Forms.TextBox
    Friend WithEvents TT As System.Windows.Forms.TextBox
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents DD As System.Windows.Forms.TextBox
    Friend WithEvents DB As System.Windows.Forms.TextBox
    Friend WithEvents BT As System.Windows.Forms.TextBox
    Friend WithEvents BB As System.Windows.Forms.TextBox
    Friend WithEvents RR As System.Windows.Forms.TextBox
    Friend WithEvents txtDenda_PRK As System.Windows.Forms.TextBox
    Friend WithEvents RB As System.Windows.Forms.TextBox
    Friend WithEvents RG As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents KW2 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents KW1 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents KW3 As System.Windows.Forms.TextBox
    Friend WithEvents KD1 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents KB1 As System.Windows.Forms.TextBox
    Friend WithEvents KK1 As System.Windows.Forms.TextBox
    Friend WithEvents KD2 As System.Windows.Forms.TextBox
    Friend WithEvents KB2 As System.Windows.Forms.TextBox
    Friend WithEvents KK2 As System.Windows.Forms.TextBox
    Friend WithEvents KK3 As System.Windows.Forms.TextBox
    Friend WithEvents KB3 As System.Windows.Forms.TextBox
    Friend WithEvents KD3 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents RG1 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents RB1 As System.Windows.Forms.TextBox
    Friend WithEvents RR1 As System.Windows.Forms.TextBox
    Friend WithEvents RG2 As System.Windows.Forms.TextBox
    Friend WithEvents RB2 As System.Windows.Forms.TextBox
    Friend WithEvents RR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents TB1 As System.Windows.Forms.TextBox
    Friend WithEvents TT1 As System.Windows.Forms.TextBox
    Friend WithEvents TB2 As System.Windows.Forms.TextBox
    Friend WithEvents TT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents BB1 As System.Windows.Forms.TextBox
    Friend WithEvents BT1 As System.Windows.Forms.TextBox
    Friend WithEvents BB2 As System.Windows.Forms.TextBox
    Friend WithEvents BT2 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents DB1 As System.Windows.Forms.TextBox
    Friend WithEvents DD1 As System.Windows.Forms.TextBox
    Friend WithEvents DB2 As System.Windows.Forms.TextBox
    Friend WithEvents DD2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
