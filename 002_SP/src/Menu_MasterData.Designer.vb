<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_MasterData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_MasterData))
        Me.btnNasabah = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPerusahaan = New System.Windows.Forms.Button()
        Me.btnAnggota = New System.Windows.Forms.Button()
        Me.btnSimpanan = New System.Windows.Forms.Button()
        Me.btnKredit = New System.Windows.Forms.Button()
        Me.btnUser = New System.Windows.Forms.Button()
        Me.Context_Simpanan = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuTabungan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeposito = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.IconHome = New System.Windows.Forms.ImageList(Me.components)
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.KolektorTabunganToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Simpanan.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNasabah
        '
        Me.btnNasabah.BackColor = System.Drawing.Color.Transparent
        Me.btnNasabah.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNasabah.FlatAppearance.BorderSize = 0
        Me.btnNasabah.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNasabah.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNasabah.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNasabah.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNasabah.ImageIndex = 0
        Me.btnNasabah.ImageList = Me.IconColour
        Me.btnNasabah.Location = New System.Drawing.Point(188, 12)
        Me.btnNasabah.Name = "btnNasabah"
        Me.btnNasabah.Size = New System.Drawing.Size(200, 200)
        Me.btnNasabah.TabIndex = 2
        Me.btnNasabah.Text = "Nasabah"
        Me.btnNasabah.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNasabah.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "Personal.png")
        Me.IconColour.Images.SetKeyName(1, "Bookmarks.png")
        Me.IconColour.Images.SetKeyName(2, "Bookmarks alt.png")
        Me.IconColour.Images.SetKeyName(3, "Android.png")
        Me.IconColour.Images.SetKeyName(4, "Security Denied.png")
        Me.IconColour.Images.SetKeyName(5, "Libraries alt.png")
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "backspace-128.png")
        Me.IconList.Images.SetKeyName(1, "contacts-128.png")
        Me.IconList.Images.SetKeyName(2, "mastercard-128.png")
        Me.IconList.Images.SetKeyName(3, "cash_receiving-128.png")
        Me.IconList.Images.SetKeyName(4, "user_shield-128.png")
        Me.IconList.Images.SetKeyName(5, "business-128.png")
        Me.IconList.Images.SetKeyName(6, "collaboration-256.png")
        '
        'btnPerusahaan
        '
        Me.btnPerusahaan.BackColor = System.Drawing.Color.Transparent
        Me.btnPerusahaan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPerusahaan.FlatAppearance.BorderSize = 0
        Me.btnPerusahaan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPerusahaan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPerusahaan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPerusahaan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPerusahaan.ImageIndex = 5
        Me.btnPerusahaan.ImageList = Me.IconColour
        Me.btnPerusahaan.Location = New System.Drawing.Point(631, 237)
        Me.btnPerusahaan.Name = "btnPerusahaan"
        Me.btnPerusahaan.Size = New System.Drawing.Size(200, 200)
        Me.btnPerusahaan.TabIndex = 4
        Me.btnPerusahaan.Text = "Perusahaan"
        Me.btnPerusahaan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPerusahaan.UseVisualStyleBackColor = False
        '
        'btnAnggota
        '
        Me.btnAnggota.BackColor = System.Drawing.Color.Transparent
        Me.btnAnggota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnggota.FlatAppearance.BorderSize = 0
        Me.btnAnggota.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAnggota.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAnggota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnggota.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnggota.ImageIndex = 3
        Me.btnAnggota.ImageList = Me.IconColour
        Me.btnAnggota.Location = New System.Drawing.Point(188, 237)
        Me.btnAnggota.Name = "btnAnggota"
        Me.btnAnggota.Size = New System.Drawing.Size(200, 200)
        Me.btnAnggota.TabIndex = 5
        Me.btnAnggota.Text = "Anggota"
        Me.btnAnggota.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnggota.UseVisualStyleBackColor = False
        '
        'btnSimpanan
        '
        Me.btnSimpanan.BackColor = System.Drawing.Color.Transparent
        Me.btnSimpanan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpanan.FlatAppearance.BorderSize = 0
        Me.btnSimpanan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSimpanan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSimpanan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpanan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpanan.ImageIndex = 2
        Me.btnSimpanan.ImageList = Me.IconColour
        Me.btnSimpanan.Location = New System.Drawing.Point(631, 12)
        Me.btnSimpanan.Name = "btnSimpanan"
        Me.btnSimpanan.Size = New System.Drawing.Size(200, 200)
        Me.btnSimpanan.TabIndex = 6
        Me.btnSimpanan.Text = "Simpanan"
        Me.btnSimpanan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSimpanan.UseVisualStyleBackColor = False
        '
        'btnKredit
        '
        Me.btnKredit.BackColor = System.Drawing.Color.Transparent
        Me.btnKredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKredit.FlatAppearance.BorderSize = 0
        Me.btnKredit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnKredit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnKredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKredit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKredit.ImageIndex = 1
        Me.btnKredit.ImageList = Me.IconColour
        Me.btnKredit.Location = New System.Drawing.Point(414, 12)
        Me.btnKredit.Name = "btnKredit"
        Me.btnKredit.Size = New System.Drawing.Size(200, 200)
        Me.btnKredit.TabIndex = 7
        Me.btnKredit.Text = "Kredit"
        Me.btnKredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKredit.UseVisualStyleBackColor = False
        '
        'btnUser
        '
        Me.btnUser.BackColor = System.Drawing.Color.Transparent
        Me.btnUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUser.FlatAppearance.BorderSize = 0
        Me.btnUser.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnUser.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUser.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUser.ImageIndex = 4
        Me.btnUser.ImageList = Me.IconColour
        Me.btnUser.Location = New System.Drawing.Point(414, 237)
        Me.btnUser.Name = "btnUser"
        Me.btnUser.Size = New System.Drawing.Size(200, 200)
        Me.btnUser.TabIndex = 8
        Me.btnUser.Text = "User"
        Me.btnUser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUser.UseVisualStyleBackColor = False
        '
        'Context_Simpanan
        '
        Me.Context_Simpanan.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Simpanan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuTabungan, Me.KolektorTabunganToolStripMenuItem, Me.mnuDeposito})
        Me.Context_Simpanan.Name = "ContextMenu"
        Me.Context_Simpanan.Size = New System.Drawing.Size(192, 140)
        '
        'MnuTabungan
        '
        Me.MnuTabungan.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuTabungan.Image = CType(resources.GetObject("MnuTabungan.Image"), System.Drawing.Image)
        Me.MnuTabungan.Name = "MnuTabungan"
        Me.MnuTabungan.Size = New System.Drawing.Size(191, 38)
        Me.MnuTabungan.Text = "Tabungan Sukarela"
        '
        'mnuDeposito
        '
        Me.mnuDeposito.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mnuDeposito.Image = CType(resources.GetObject("mnuDeposito.Image"), System.Drawing.Image)
        Me.mnuDeposito.Name = "mnuDeposito"
        Me.mnuDeposito.Size = New System.Drawing.Size(191, 38)
        Me.mnuDeposito.Text = "Deposito"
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
        Me.btnBack.TabIndex = 12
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
        Me.lblMinimize.Location = New System.Drawing.Point(859, 9)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(83, 17)
        Me.lblMinimize.TabIndex = 19
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
        '
        'KolektorTabunganToolStripMenuItem
        '
        Me.KolektorTabunganToolStripMenuItem.Image = CType(resources.GetObject("KolektorTabunganToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KolektorTabunganToolStripMenuItem.Name = "KolektorTabunganToolStripMenuItem"
        Me.KolektorTabunganToolStripMenuItem.Size = New System.Drawing.Size(191, 38)
        Me.KolektorTabunganToolStripMenuItem.Text = "Kolektor Tabungan"
        '
        'Menu_MasterData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(954, 709)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnUser)
        Me.Controls.Add(Me.btnKredit)
        Me.Controls.Add(Me.btnSimpanan)
        Me.Controls.Add(Me.btnAnggota)
        Me.Controls.Add(Me.btnPerusahaan)
        Me.Controls.Add(Me.btnNasabah)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Menu_MasterData"
        Me.ShowInTaskbar = False
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Context_Simpanan.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNasabah As System.Windows.Forms.Button
    Friend WithEvents btnPerusahaan As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnAnggota As System.Windows.Forms.Button
    Friend WithEvents btnSimpanan As System.Windows.Forms.Button
    Friend WithEvents btnKredit As System.Windows.Forms.Button
    Friend WithEvents btnUser As System.Windows.Forms.Button
    Friend WithEvents Context_Simpanan As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuTabungan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeposito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents IconHome As System.Windows.Forms.ImageList
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
    Friend WithEvents IconColour As System.Windows.Forms.ImageList
    Friend WithEvents KolektorTabunganToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
