<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_Utama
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_Utama))
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.Hlp = New System.Windows.Forms.HelpProvider()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterUserID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.footerTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterLT = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterLicence = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.footerWeb = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FooterCopyRight = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Foot = New System.Windows.Forms.Timer(Me.components)
        Me.btnBantuan = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.btnLaporanAkuntansi = New System.Windows.Forms.Button()
        Me.btnTransaksi = New System.Windows.Forms.Button()
        Me.btnTransaksiAkuntansi = New System.Windows.Forms.Button()
        Me.btnLaporan = New System.Windows.Forms.Button()
        Me.btnTools = New System.Windows.Forms.Button()
        Me.btnKeluar = New System.Windows.Forms.Button()
        Me.btnMasterData = New System.Windows.Forms.Button()
        Me.btnSwitch = New System.Windows.Forms.Button()
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "close_window-256.png")
        Me.IconList.Images.SetKeyName(1, "settings-256.png")
        Me.IconList.Images.SetKeyName(2, "sale-256.png")
        Me.IconList.Images.SetKeyName(3, "purchase_order-256.png")
        Me.IconList.Images.SetKeyName(4, "help-256.png")
        Me.IconList.Images.SetKeyName(5, "calculator-256.png")
        Me.IconList.Images.SetKeyName(6, "database-256.png")
        Me.IconList.Images.SetKeyName(7, "bill-256.png")
        Me.IconList.Images.SetKeyName(8, "money_bag-256.png")
        Me.IconList.Images.SetKeyName(9, "switch-256.png")
        Me.IconList.Images.SetKeyName(10, "external-256.png")
        '
        'Hlp
        '
        Me.Hlp.HelpNamespace = System.Windows.Forms.Application.StartupPath & "\Help\Help.chm"
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.FooterUserID, Me.ToolStripStatusLabel5, Me.FooterUserName, Me.ToolStripStatusLabel3, Me.FooterDate, Me.ToolStripStatusLabel6, Me.footerTime, Me.ToolStripStatusLabel7, Me.FooterLT, Me.FooterLicence, Me.ToolStripStatusLabel8, Me.footerWeb, Me.ToolStripStatusLabel1, Me.FooterCopyRight})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(954, 22)
        Me.StatusStrip.TabIndex = 13
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel2.Text = "User :"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'FooterUserID
        '
        Me.FooterUserID.Name = "FooterUserID"
        Me.FooterUserID.Size = New System.Drawing.Size(41, 17)
        Me.FooterUserID.Text = "UserID"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel5.Text = ":"
        '
        'FooterUserName
        '
        Me.FooterUserName.Name = "FooterUserName"
        Me.FooterUserName.Size = New System.Drawing.Size(60, 17)
        Me.FooterUserName.Text = "Username"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'FooterDate
        '
        Me.FooterDate.Name = "FooterDate"
        Me.FooterDate.Size = New System.Drawing.Size(31, 17)
        Me.FooterDate.Text = "Date"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'footerTime
        '
        Me.footerTime.Name = "footerTime"
        Me.footerTime.Size = New System.Drawing.Size(34, 17)
        Me.footerTime.Text = "Time"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel7.Text = "|"
        '
        'FooterLT
        '
        Me.FooterLT.Name = "FooterLT"
        Me.FooterLT.Size = New System.Drawing.Size(77, 17)
        Me.FooterLT.Text = "Licenced To :"
        '
        'FooterLicence
        '
        Me.FooterLicence.Name = "FooterLicence"
        Me.FooterLicence.Size = New System.Drawing.Size(39, 17)
        Me.FooterLicence.Text = "Dalsatro"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel8.Text = "|"
        '
        'footerWeb
        '
        Me.footerWeb.IsLink = True
        Me.footerWeb.Name = "footerWeb"
        Me.footerWeb.Size = New System.Drawing.Size(31, 17)
        Me.footerWeb.Text = "Web"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'FooterCopyRight
        '
        Me.FooterCopyRight.Name = "FooterCopyRight"
        Me.FooterCopyRight.Size = New System.Drawing.Size(61, 17)
        Me.FooterCopyRight.Text = "Tulis Jalan"
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'Timer_Foot
        '
        Me.Timer_Foot.Enabled = True
        Me.Timer_Foot.Interval = 1500
        '
        'btnBantuan
        '
        Me.btnBantuan.BackColor = System.Drawing.Color.Transparent
        Me.btnBantuan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBantuan.FlatAppearance.BorderSize = 0
        Me.btnBantuan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBantuan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBantuan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBantuan.ImageIndex = 6
        Me.btnBantuan.ImageList = Me.IconColour
        Me.btnBantuan.Location = New System.Drawing.Point(24, 454)
        Me.btnBantuan.Name = "btnBantuan"
        Me.btnBantuan.Size = New System.Drawing.Size(200, 200)
        Me.btnBantuan.TabIndex = 9
        Me.btnBantuan.Text = "Bantuan"
        Me.btnBantuan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBantuan.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "Computer alt 1.png")
        Me.IconColour.Images.SetKeyName(1, "Tasks.png")
        Me.IconColour.Images.SetKeyName(2, "Power - Switch User.png")
        Me.IconColour.Images.SetKeyName(3, "Excel alt 1.png")
        Me.IconColour.Images.SetKeyName(4, "Excel.png")
        Me.IconColour.Images.SetKeyName(5, "Control Panel.png")
        Me.IconColour.Images.SetKeyName(6, "Help.png")
        Me.IconColour.Images.SetKeyName(7, "Update.png")
        Me.IconColour.Images.SetKeyName(8, "Power - Shut Down.png")
        '
        'btnLaporanAkuntansi
        '
        Me.btnLaporanAkuntansi.BackColor = System.Drawing.Color.Transparent
        Me.btnLaporanAkuntansi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLaporanAkuntansi.FlatAppearance.BorderSize = 0
        Me.btnLaporanAkuntansi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLaporanAkuntansi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLaporanAkuntansi.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaporanAkuntansi.ImageIndex = 4
        Me.btnLaporanAkuntansi.ImageList = Me.IconColour
        Me.btnLaporanAkuntansi.Location = New System.Drawing.Point(250, 237)
        Me.btnLaporanAkuntansi.Name = "btnLaporanAkuntansi"
        Me.btnLaporanAkuntansi.Size = New System.Drawing.Size(200, 200)
        Me.btnLaporanAkuntansi.TabIndex = 8
        Me.btnLaporanAkuntansi.Text = "Laporan Akuntansi"
        Me.btnLaporanAkuntansi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLaporanAkuntansi.UseVisualStyleBackColor = False
        '
        'btnTransaksi
        '
        Me.btnTransaksi.BackColor = System.Drawing.Color.Transparent
        Me.btnTransaksi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransaksi.FlatAppearance.BorderSize = 0
        Me.btnTransaksi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransaksi.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransaksi.ImageIndex = 1
        Me.btnTransaksi.ImageList = Me.IconColour
        Me.btnTransaksi.Location = New System.Drawing.Point(250, 12)
        Me.btnTransaksi.Name = "btnTransaksi"
        Me.btnTransaksi.Size = New System.Drawing.Size(200, 200)
        Me.btnTransaksi.TabIndex = 7
        Me.btnTransaksi.Text = "Transaksi"
        Me.btnTransaksi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTransaksi.UseVisualStyleBackColor = False
        '
        'btnTransaksiAkuntansi
        '
        Me.btnTransaksiAkuntansi.BackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiAkuntansi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransaksiAkuntansi.FlatAppearance.BorderSize = 0
        Me.btnTransaksiAkuntansi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiAkuntansi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransaksiAkuntansi.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransaksiAkuntansi.ImageIndex = 2
        Me.btnTransaksiAkuntansi.ImageList = Me.IconColour
        Me.btnTransaksiAkuntansi.Location = New System.Drawing.Point(467, 12)
        Me.btnTransaksiAkuntansi.Name = "btnTransaksiAkuntansi"
        Me.btnTransaksiAkuntansi.Size = New System.Drawing.Size(200, 200)
        Me.btnTransaksiAkuntansi.TabIndex = 6
        Me.btnTransaksiAkuntansi.Text = "Transaksi Akuntansi"
        Me.btnTransaksiAkuntansi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTransaksiAkuntansi.UseVisualStyleBackColor = False
        '
        'btnLaporan
        '
        Me.btnLaporan.BackColor = System.Drawing.Color.Transparent
        Me.btnLaporan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLaporan.FlatAppearance.BorderSize = 0
        Me.btnLaporan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLaporan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLaporan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaporan.ImageIndex = 3
        Me.btnLaporan.ImageList = Me.IconColour
        Me.btnLaporan.Location = New System.Drawing.Point(24, 237)
        Me.btnLaporan.Name = "btnLaporan"
        Me.btnLaporan.Size = New System.Drawing.Size(200, 200)
        Me.btnLaporan.TabIndex = 5
        Me.btnLaporan.Text = "Laporan"
        Me.btnLaporan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLaporan.UseVisualStyleBackColor = False
        '
        'btnTools
        '
        Me.btnTools.BackColor = System.Drawing.Color.Transparent
        Me.btnTools.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTools.FlatAppearance.BorderSize = 0
        Me.btnTools.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTools.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTools.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTools.ImageIndex = 5
        Me.btnTools.ImageList = Me.IconColour
        Me.btnTools.Location = New System.Drawing.Point(467, 237)
        Me.btnTools.Name = "btnTools"
        Me.btnTools.Size = New System.Drawing.Size(200, 200)
        Me.btnTools.TabIndex = 4
        Me.btnTools.Text = "Tools"
        Me.btnTools.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTools.UseVisualStyleBackColor = False
        '
        'btnKeluar
        '
        Me.btnKeluar.BackColor = System.Drawing.Color.Transparent
        Me.btnKeluar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKeluar.FlatAppearance.BorderSize = 0
        Me.btnKeluar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnKeluar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKeluar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKeluar.ImageIndex = 8
        Me.btnKeluar.ImageList = Me.IconColour
        Me.btnKeluar.Location = New System.Drawing.Point(467, 454)
        Me.btnKeluar.Name = "btnKeluar"
        Me.btnKeluar.Size = New System.Drawing.Size(200, 200)
        Me.btnKeluar.TabIndex = 3
        Me.btnKeluar.Text = "Keluar"
        Me.btnKeluar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKeluar.UseVisualStyleBackColor = False
        '
        'btnMasterData
        '
        Me.btnMasterData.BackColor = System.Drawing.Color.Transparent
        Me.btnMasterData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMasterData.FlatAppearance.BorderSize = 0
        Me.btnMasterData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMasterData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasterData.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMasterData.ImageIndex = 0
        Me.btnMasterData.ImageList = Me.IconColour
        Me.btnMasterData.Location = New System.Drawing.Point(24, 12)
        Me.btnMasterData.Name = "btnMasterData"
        Me.btnMasterData.Size = New System.Drawing.Size(200, 200)
        Me.btnMasterData.TabIndex = 2
        Me.btnMasterData.Text = "Master Data"
        Me.btnMasterData.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMasterData.UseVisualStyleBackColor = False
        '
        'btnSwitch
        '
        Me.btnSwitch.BackColor = System.Drawing.Color.Transparent
        Me.btnSwitch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSwitch.FlatAppearance.BorderSize = 0
        Me.btnSwitch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSwitch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwitch.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwitch.ImageIndex = 7
        Me.btnSwitch.ImageList = Me.IconColour
        Me.btnSwitch.Location = New System.Drawing.Point(250, 454)
        Me.btnSwitch.Name = "btnSwitch"
        Me.btnSwitch.Size = New System.Drawing.Size(200, 200)
        Me.btnSwitch.TabIndex = 14
        Me.btnSwitch.Text = "Swith To Advance Mode"
        Me.btnSwitch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSwitch.UseVisualStyleBackColor = False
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
        Me.lblMinimize.TabIndex = 15
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
        '
        'Menu_Utama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(954, 709)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnSwitch)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.btnBantuan)
        Me.Controls.Add(Me.btnLaporanAkuntansi)
        Me.Controls.Add(Me.btnTransaksi)
        Me.Controls.Add(Me.btnTransaksiAkuntansi)
        Me.Controls.Add(Me.btnLaporan)
        Me.Controls.Add(Me.btnTools)
        Me.Controls.Add(Me.btnKeluar)
        Me.Controls.Add(Me.btnMasterData)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Menu_Utama"
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnMasterData As System.Windows.Forms.Button
    Friend WithEvents btnKeluar As System.Windows.Forms.Button
    Friend WithEvents btnTools As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnLaporan As System.Windows.Forms.Button
    Friend WithEvents btnTransaksiAkuntansi As System.Windows.Forms.Button
    Friend WithEvents btnTransaksi As System.Windows.Forms.Button
    Friend WithEvents btnLaporanAkuntansi As System.Windows.Forms.Button
    Friend WithEvents btnBantuan As System.Windows.Forms.Button
    Friend WithEvents Hlp As System.Windows.Forms.HelpProvider
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterUserID As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents footerTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterLT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterLicence As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents footerWeb As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FooterCopyRight As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Timer_Foot As System.Windows.Forms.Timer
    Friend WithEvents btnSwitch As System.Windows.Forms.Button
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
    Friend WithEvents IconColour As System.Windows.Forms.ImageList
End Class
