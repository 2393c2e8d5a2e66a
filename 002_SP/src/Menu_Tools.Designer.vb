<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_Tools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_Tools))
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.Hlp = New System.Windows.Forms.HelpProvider()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Foot = New System.Windows.Forms.Timer(Me.components)
        Me.btnSetting = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAccountList = New System.Windows.Forms.Button()
        Me.btnSaldoAwal = New System.Windows.Forms.Button()
        Me.btnBatalTutupBuku = New System.Windows.Forms.Button()
        Me.btnServerSetting = New System.Windows.Forms.Button()
        Me.btnPencarian = New System.Windows.Forms.Button()
        Me.btnAutoJurnal = New System.Windows.Forms.Button()
        Me.btnTutupBuku = New System.Windows.Forms.Button()
        Me.btnDatabaseMaintenance = New System.Windows.Forms.Button()
        Me.btnAktivasi = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.IconHome = New System.Windows.Forms.ImageList(Me.components)
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "zoom_in-128.png")
        Me.IconList.Images.SetKeyName(1, "settings2-128.png")
        Me.IconList.Images.SetKeyName(2, "chalk_bag-128.png")
        Me.IconList.Images.SetKeyName(3, "autograf-128.png")
        Me.IconList.Images.SetKeyName(4, "lock-128.png")
        Me.IconList.Images.SetKeyName(5, "unlock-128.png")
        Me.IconList.Images.SetKeyName(6, "settings-128.png")
        Me.IconList.Images.SetKeyName(7, "server-128.png")
        Me.IconList.Images.SetKeyName(8, "accept_database-128.png")
        Me.IconList.Images.SetKeyName(9, "lock_portrait-128.png")
        '
        'Hlp
        '
        Me.Hlp.HelpNamespace = System.Windows.Forms.Application.StartupPath & "\Help\Help.chm"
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
        'btnSetting
        '
        Me.btnSetting.BackColor = System.Drawing.Color.Transparent
        Me.btnSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetting.FlatAppearance.BorderSize = 0
        Me.btnSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetting.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetting.ImageIndex = 6
        Me.btnSetting.ImageList = Me.IconColour
        Me.btnSetting.Location = New System.Drawing.Point(341, 237)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(180, 180)
        Me.btnSetting.TabIndex = 8
        Me.btnSetting.Text = "Setting"
        Me.btnSetting.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSetting.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "Search alt.png")
        Me.IconColour.Images.SetKeyName(1, "Configure alt 2.png")
        Me.IconColour.Images.SetKeyName(2, "Documents Library.png")
        Me.IconColour.Images.SetKeyName(3, "System Restore.png")
        Me.IconColour.Images.SetKeyName(4, "Security Denied.png")
        Me.IconColour.Images.SetKeyName(5, "Security Approved.png")
        Me.IconColour.Images.SetKeyName(6, "Control Panel.png")
        Me.IconColour.Images.SetKeyName(7, "Network.png")
        Me.IconColour.Images.SetKeyName(8, "CD.png")
        Me.IconColour.Images.SetKeyName(9, "Security.png")
        '
        'btnAccountList
        '
        Me.btnAccountList.BackColor = System.Drawing.Color.Transparent
        Me.btnAccountList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAccountList.FlatAppearance.BorderSize = 0
        Me.btnAccountList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAccountList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAccountList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAccountList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAccountList.ImageIndex = 1
        Me.btnAccountList.ImageList = Me.IconColour
        Me.btnAccountList.Location = New System.Drawing.Point(341, 12)
        Me.btnAccountList.Name = "btnAccountList"
        Me.btnAccountList.Size = New System.Drawing.Size(180, 180)
        Me.btnAccountList.TabIndex = 7
        Me.btnAccountList.Text = "Setup Account List"
        Me.btnAccountList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAccountList.UseVisualStyleBackColor = False
        '
        'btnSaldoAwal
        '
        Me.btnSaldoAwal.BackColor = System.Drawing.Color.Transparent
        Me.btnSaldoAwal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaldoAwal.FlatAppearance.BorderSize = 0
        Me.btnSaldoAwal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSaldoAwal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSaldoAwal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaldoAwal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaldoAwal.ImageIndex = 2
        Me.btnSaldoAwal.ImageList = Me.IconColour
        Me.btnSaldoAwal.Location = New System.Drawing.Point(507, 12)
        Me.btnSaldoAwal.Name = "btnSaldoAwal"
        Me.btnSaldoAwal.Size = New System.Drawing.Size(180, 180)
        Me.btnSaldoAwal.TabIndex = 6
        Me.btnSaldoAwal.Text = "Setup Saldo Awal"
        Me.btnSaldoAwal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaldoAwal.UseVisualStyleBackColor = False
        '
        'btnBatalTutupBuku
        '
        Me.btnBatalTutupBuku.BackColor = System.Drawing.Color.Transparent
        Me.btnBatalTutupBuku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBatalTutupBuku.FlatAppearance.BorderSize = 0
        Me.btnBatalTutupBuku.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBatalTutupBuku.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBatalTutupBuku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBatalTutupBuku.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatalTutupBuku.ImageIndex = 5
        Me.btnBatalTutupBuku.ImageList = Me.IconColour
        Me.btnBatalTutupBuku.Location = New System.Drawing.Point(175, 237)
        Me.btnBatalTutupBuku.Name = "btnBatalTutupBuku"
        Me.btnBatalTutupBuku.Size = New System.Drawing.Size(180, 180)
        Me.btnBatalTutupBuku.TabIndex = 5
        Me.btnBatalTutupBuku.Text = "Batal Tutup Buku"
        Me.btnBatalTutupBuku.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatalTutupBuku.UseVisualStyleBackColor = False
        '
        'btnServerSetting
        '
        Me.btnServerSetting.BackColor = System.Drawing.Color.Transparent
        Me.btnServerSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnServerSetting.FlatAppearance.BorderSize = 0
        Me.btnServerSetting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnServerSetting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnServerSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnServerSetting.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnServerSetting.ImageIndex = 7
        Me.btnServerSetting.ImageList = Me.IconColour
        Me.btnServerSetting.Location = New System.Drawing.Point(507, 237)
        Me.btnServerSetting.Name = "btnServerSetting"
        Me.btnServerSetting.Size = New System.Drawing.Size(180, 180)
        Me.btnServerSetting.TabIndex = 4
        Me.btnServerSetting.Text = "Server Setting"
        Me.btnServerSetting.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnServerSetting.UseVisualStyleBackColor = False
        '
        'btnPencarian
        '
        Me.btnPencarian.BackColor = System.Drawing.Color.Transparent
        Me.btnPencarian.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPencarian.FlatAppearance.BorderSize = 0
        Me.btnPencarian.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPencarian.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPencarian.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPencarian.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPencarian.ImageIndex = 0
        Me.btnPencarian.ImageList = Me.IconColour
        Me.btnPencarian.Location = New System.Drawing.Point(175, 12)
        Me.btnPencarian.Name = "btnPencarian"
        Me.btnPencarian.Size = New System.Drawing.Size(180, 180)
        Me.btnPencarian.TabIndex = 2
        Me.btnPencarian.Text = "Pencarian Transaksi"
        Me.btnPencarian.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPencarian.UseVisualStyleBackColor = False
        '
        'btnAutoJurnal
        '
        Me.btnAutoJurnal.BackColor = System.Drawing.Color.Transparent
        Me.btnAutoJurnal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoJurnal.FlatAppearance.BorderSize = 0
        Me.btnAutoJurnal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAutoJurnal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAutoJurnal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoJurnal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutoJurnal.ImageIndex = 3
        Me.btnAutoJurnal.ImageList = Me.IconColour
        Me.btnAutoJurnal.Location = New System.Drawing.Point(673, 12)
        Me.btnAutoJurnal.Name = "btnAutoJurnal"
        Me.btnAutoJurnal.Size = New System.Drawing.Size(180, 180)
        Me.btnAutoJurnal.TabIndex = 12
        Me.btnAutoJurnal.Text = "Auto Jurnal"
        Me.btnAutoJurnal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAutoJurnal.UseVisualStyleBackColor = False
        '
        'btnTutupBuku
        '
        Me.btnTutupBuku.BackColor = System.Drawing.Color.Transparent
        Me.btnTutupBuku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutupBuku.FlatAppearance.BorderSize = 0
        Me.btnTutupBuku.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTutupBuku.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTutupBuku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTutupBuku.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTutupBuku.ImageIndex = 4
        Me.btnTutupBuku.ImageList = Me.IconColour
        Me.btnTutupBuku.Location = New System.Drawing.Point(839, 12)
        Me.btnTutupBuku.Name = "btnTutupBuku"
        Me.btnTutupBuku.Size = New System.Drawing.Size(180, 180)
        Me.btnTutupBuku.TabIndex = 13
        Me.btnTutupBuku.Text = "Tutup Buku"
        Me.btnTutupBuku.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutupBuku.UseVisualStyleBackColor = False
        '
        'btnDatabaseMaintenance
        '
        Me.btnDatabaseMaintenance.BackColor = System.Drawing.Color.Transparent
        Me.btnDatabaseMaintenance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDatabaseMaintenance.FlatAppearance.BorderSize = 0
        Me.btnDatabaseMaintenance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnDatabaseMaintenance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnDatabaseMaintenance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDatabaseMaintenance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDatabaseMaintenance.ImageIndex = 8
        Me.btnDatabaseMaintenance.ImageList = Me.IconColour
        Me.btnDatabaseMaintenance.Location = New System.Drawing.Point(670, 237)
        Me.btnDatabaseMaintenance.Name = "btnDatabaseMaintenance"
        Me.btnDatabaseMaintenance.Size = New System.Drawing.Size(180, 180)
        Me.btnDatabaseMaintenance.TabIndex = 15
        Me.btnDatabaseMaintenance.Text = "Database Maintenance"
        Me.btnDatabaseMaintenance.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDatabaseMaintenance.UseVisualStyleBackColor = False
        '
        'btnAktivasi
        '
        Me.btnAktivasi.BackColor = System.Drawing.Color.Transparent
        Me.btnAktivasi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAktivasi.FlatAppearance.BorderSize = 0
        Me.btnAktivasi.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAktivasi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAktivasi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAktivasi.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAktivasi.ImageIndex = 9
        Me.btnAktivasi.ImageList = Me.IconColour
        Me.btnAktivasi.Location = New System.Drawing.Point(836, 237)
        Me.btnAktivasi.Name = "btnAktivasi"
        Me.btnAktivasi.Size = New System.Drawing.Size(180, 180)
        Me.btnAktivasi.TabIndex = 14
        Me.btnAktivasi.Text = "Aktivasi"
        Me.btnAktivasi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAktivasi.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.AutoSize = True
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.FlatAppearance.BorderSize = 0
        Me.btnBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBack.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBack.ImageIndex = 0
        Me.btnBack.ImageList = Me.IconHome
        Me.btnBack.Location = New System.Drawing.Point(12, 12)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(117, 69)
        Me.btnBack.TabIndex = 16
        Me.btnBack.Text = "Home"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'IconHome
        '
        Me.IconHome.ImageStream = CType(resources.GetObject("IconHome.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconHome.TransparentColor = System.Drawing.Color.Transparent
        Me.IconHome.Images.SetKeyName(0, "Windows 8.png")
        '
        'lblMinimize
        '
        Me.lblMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMinimize.AutoSize = True
        Me.lblMinimize.BackColor = System.Drawing.Color.Transparent
        Me.lblMinimize.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimize.LinkColor = System.Drawing.Color.Black
        Me.lblMinimize.Location = New System.Drawing.Point(943, 9)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(83, 17)
        Me.lblMinimize.TabIndex = 18
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
        '
        'Menu_Tools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(1038, 709)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnDatabaseMaintenance)
        Me.Controls.Add(Me.btnAktivasi)
        Me.Controls.Add(Me.btnTutupBuku)
        Me.Controls.Add(Me.btnAutoJurnal)
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.btnAccountList)
        Me.Controls.Add(Me.btnSaldoAwal)
        Me.Controls.Add(Me.btnBatalTutupBuku)
        Me.Controls.Add(Me.btnServerSetting)
        Me.Controls.Add(Me.btnPencarian)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Menu_Tools"
        Me.ShowInTaskbar = False
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPencarian As System.Windows.Forms.Button
    Friend WithEvents btnServerSetting As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnBatalTutupBuku As System.Windows.Forms.Button
    Friend WithEvents btnSaldoAwal As System.Windows.Forms.Button
    Friend WithEvents btnAccountList As System.Windows.Forms.Button
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents Hlp As System.Windows.Forms.HelpProvider
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Timer_Foot As System.Windows.Forms.Timer
    Friend WithEvents btnAutoJurnal As System.Windows.Forms.Button
    Friend WithEvents btnTutupBuku As System.Windows.Forms.Button
    Friend WithEvents btnDatabaseMaintenance As System.Windows.Forms.Button
    Friend WithEvents btnAktivasi As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents IconHome As System.Windows.Forms.ImageList
    Friend WithEvents IconColour As System.Windows.Forms.ImageList
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
End Class
