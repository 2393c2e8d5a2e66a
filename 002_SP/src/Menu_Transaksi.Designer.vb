<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_Transaksi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_Transaksi))
        Me.btnTransaksiKredit = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSimpananAnggota = New System.Windows.Forms.Button()
        Me.btnTransaksiDeposito = New System.Windows.Forms.Button()
        Me.btnTransaksiTabungan = New System.Windows.Forms.Button()
        Me.Context_Tabungan = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTransaksiTabungan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBungaTabungan = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Kredit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAngsuran = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTabunganWajib = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPenyesuaianDataLama = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Deposito = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPenarikanDeposito = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBungaDeposito = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDaftarBungaDeposito = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.IconHome = New System.Windows.Forms.ImageList(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Context_Anggota = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSimpananAnggota = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBulanSaham = New System.Windows.Forms.ToolStripMenuItem()
        Me.Context_Tabungan.SuspendLayout()
        Me.Context_Kredit.SuspendLayout()
        Me.Context_Deposito.SuspendLayout()
        Me.Context_Anggota.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTransaksiKredit
        '
        Me.btnTransaksiKredit.BackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiKredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransaksiKredit.FlatAppearance.BorderSize = 0
        Me.btnTransaksiKredit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiKredit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiKredit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransaksiKredit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransaksiKredit.ImageIndex = 0
        Me.btnTransaksiKredit.ImageList = Me.IconColour
        Me.btnTransaksiKredit.Location = New System.Drawing.Point(188, 12)
        Me.btnTransaksiKredit.Name = "btnTransaksiKredit"
        Me.btnTransaksiKredit.Size = New System.Drawing.Size(200, 200)
        Me.btnTransaksiKredit.TabIndex = 2
        Me.btnTransaksiKredit.Text = "Kredit"
        Me.btnTransaksiKredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTransaksiKredit.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "Bookmarks.png")
        Me.IconColour.Images.SetKeyName(1, "Bookmarks alt.png")
        Me.IconColour.Images.SetKeyName(2, "Devices.png")
        Me.IconColour.Images.SetKeyName(3, "Android.png")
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
        Me.IconList.Images.SetKeyName(7, "safe-256.png")
        '
        'btnSimpananAnggota
        '
        Me.btnSimpananAnggota.BackColor = System.Drawing.Color.Transparent
        Me.btnSimpananAnggota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpananAnggota.FlatAppearance.BorderSize = 0
        Me.btnSimpananAnggota.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSimpananAnggota.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSimpananAnggota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimpananAnggota.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpananAnggota.ImageIndex = 3
        Me.btnSimpananAnggota.ImageList = Me.IconColour
        Me.btnSimpananAnggota.Location = New System.Drawing.Point(631, 237)
        Me.btnSimpananAnggota.Name = "btnSimpananAnggota"
        Me.btnSimpananAnggota.Size = New System.Drawing.Size(200, 200)
        Me.btnSimpananAnggota.TabIndex = 4
        Me.btnSimpananAnggota.Text = "Anggota"
        Me.btnSimpananAnggota.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSimpananAnggota.UseVisualStyleBackColor = False
        '
        'btnTransaksiDeposito
        '
        Me.btnTransaksiDeposito.BackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiDeposito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransaksiDeposito.FlatAppearance.BorderSize = 0
        Me.btnTransaksiDeposito.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiDeposito.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiDeposito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransaksiDeposito.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransaksiDeposito.ImageIndex = 2
        Me.btnTransaksiDeposito.ImageList = Me.IconColour
        Me.btnTransaksiDeposito.Location = New System.Drawing.Point(188, 237)
        Me.btnTransaksiDeposito.Name = "btnTransaksiDeposito"
        Me.btnTransaksiDeposito.Size = New System.Drawing.Size(200, 200)
        Me.btnTransaksiDeposito.TabIndex = 5
        Me.btnTransaksiDeposito.Text = "Deposito"
        Me.btnTransaksiDeposito.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTransaksiDeposito.UseVisualStyleBackColor = False
        '
        'btnTransaksiTabungan
        '
        Me.btnTransaksiTabungan.BackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiTabungan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTransaksiTabungan.FlatAppearance.BorderSize = 0
        Me.btnTransaksiTabungan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiTabungan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnTransaksiTabungan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransaksiTabungan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTransaksiTabungan.ImageIndex = 1
        Me.btnTransaksiTabungan.ImageList = Me.IconColour
        Me.btnTransaksiTabungan.Location = New System.Drawing.Point(631, 12)
        Me.btnTransaksiTabungan.Name = "btnTransaksiTabungan"
        Me.btnTransaksiTabungan.Size = New System.Drawing.Size(200, 200)
        Me.btnTransaksiTabungan.TabIndex = 6
        Me.btnTransaksiTabungan.Text = "Tabungan"
        Me.btnTransaksiTabungan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTransaksiTabungan.UseVisualStyleBackColor = False
        '
        'Context_Tabungan
        '
        Me.Context_Tabungan.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Tabungan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTransaksiTabungan, Me.mnuBungaTabungan})
        Me.Context_Tabungan.Name = "ContextMenu"
        Me.Context_Tabungan.Size = New System.Drawing.Size(182, 80)
        '
        'mnuTransaksiTabungan
        '
        Me.mnuTransaksiTabungan.Image = CType(resources.GetObject("mnuTransaksiTabungan.Image"), System.Drawing.Image)
        Me.mnuTransaksiTabungan.Name = "mnuTransaksiTabungan"
        Me.mnuTransaksiTabungan.Size = New System.Drawing.Size(181, 38)
        Me.mnuTransaksiTabungan.Text = "Transaksi"
        '
        'mnuBungaTabungan
        '
        Me.mnuBungaTabungan.Image = CType(resources.GetObject("mnuBungaTabungan.Image"), System.Drawing.Image)
        Me.mnuBungaTabungan.Name = "mnuBungaTabungan"
        Me.mnuBungaTabungan.Size = New System.Drawing.Size(181, 38)
        Me.mnuBungaTabungan.Text = "Bunga Tabungan"
        '
        'Context_Kredit
        '
        Me.Context_Kredit.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Kredit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAngsuran, Me.mnuTabunganWajib, Me.mnuPenyesuaianDataLama})
        Me.Context_Kredit.Name = "ContextMenu"
        Me.Context_Kredit.Size = New System.Drawing.Size(265, 118)
        '
        'mnuAngsuran
        '
        Me.mnuAngsuran.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAngsuran.Image = CType(resources.GetObject("mnuAngsuran.Image"), System.Drawing.Image)
        Me.mnuAngsuran.Name = "mnuAngsuran"
        Me.mnuAngsuran.Size = New System.Drawing.Size(264, 38)
        Me.mnuAngsuran.Text = "Penerimaan Angsuran"
        '
        'mnuTabunganWajib
        '
        Me.mnuTabunganWajib.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuTabunganWajib.Image = CType(resources.GetObject("mnuTabunganWajib.Image"), System.Drawing.Image)
        Me.mnuTabunganWajib.Name = "mnuTabunganWajib"
        Me.mnuTabunganWajib.Size = New System.Drawing.Size(264, 38)
        Me.mnuTabunganWajib.Text = "Penarikan Tabungan Wajib"
        '
        'mnuPenyesuaianDataLama
        '
        Me.mnuPenyesuaianDataLama.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPenyesuaianDataLama.Image = CType(resources.GetObject("mnuPenyesuaianDataLama.Image"), System.Drawing.Image)
        Me.mnuPenyesuaianDataLama.Name = "mnuPenyesuaianDataLama"
        Me.mnuPenyesuaianDataLama.Size = New System.Drawing.Size(264, 38)
        Me.mnuPenyesuaianDataLama.Text = "Penyesuaian Data Nasabah Lama"
        '
        'Context_Deposito
        '
        Me.Context_Deposito.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Deposito.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPenarikanDeposito, Me.mnuBungaDeposito, Me.mnuDaftarBungaDeposito})
        Me.Context_Deposito.Name = "ContextMenu"
        Me.Context_Deposito.Size = New System.Drawing.Size(280, 118)
        '
        'mnuPenarikanDeposito
        '
        Me.mnuPenarikanDeposito.Image = CType(resources.GetObject("mnuPenarikanDeposito.Image"), System.Drawing.Image)
        Me.mnuPenarikanDeposito.Name = "mnuPenarikanDeposito"
        Me.mnuPenarikanDeposito.Size = New System.Drawing.Size(279, 38)
        Me.mnuPenarikanDeposito.Text = "Penarikan Deposito"
        '
        'mnuBungaDeposito
        '
        Me.mnuBungaDeposito.Image = CType(resources.GetObject("mnuBungaDeposito.Image"), System.Drawing.Image)
        Me.mnuBungaDeposito.Name = "mnuBungaDeposito"
        Me.mnuBungaDeposito.Size = New System.Drawing.Size(279, 38)
        Me.mnuBungaDeposito.Text = "Bunga Deposito"
        '
        'mnuDaftarBungaDeposito
        '
        Me.mnuDaftarBungaDeposito.Image = CType(resources.GetObject("mnuDaftarBungaDeposito.Image"), System.Drawing.Image)
        Me.mnuDaftarBungaDeposito.Name = "mnuDaftarBungaDeposito"
        Me.mnuDaftarBungaDeposito.Size = New System.Drawing.Size(279, 38)
        Me.mnuDaftarBungaDeposito.Text = "Daftar Penarikan Deposito Otomatis"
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
        Me.lblMinimize.TabIndex = 16
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
        '
        'IconHome
        '
        Me.IconHome.ImageStream = CType(resources.GetObject("IconHome.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconHome.TransparentColor = System.Drawing.Color.Transparent
        Me.IconHome.Images.SetKeyName(0, "Windows 8.png")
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
        Me.btnBack.TabIndex = 22
        Me.btnBack.Text = "Home"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Context_Anggota
        '
        Me.Context_Anggota.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Context_Anggota.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSimpananAnggota, Me.mnuBulanSaham})
        Me.Context_Anggota.Name = "ContextMenu"
        Me.Context_Anggota.Size = New System.Drawing.Size(246, 102)
        '
        'mnuSimpananAnggota
        '
        Me.mnuSimpananAnggota.Image = CType(resources.GetObject("mnuSimpananAnggota.Image"), System.Drawing.Image)
        Me.mnuSimpananAnggota.Name = "mnuSimpananAnggota"
        Me.mnuSimpananAnggota.Size = New System.Drawing.Size(245, 38)
        Me.mnuSimpananAnggota.Text = "Simpanan Anggota"
        '
        'mnuBulanSaham
        '
        Me.mnuBulanSaham.Image = CType(resources.GetObject("mnuBulanSaham.Image"), System.Drawing.Image)
        Me.mnuBulanSaham.Name = "mnuBulanSaham"
        Me.mnuBulanSaham.Size = New System.Drawing.Size(245, 38)
        Me.mnuBulanSaham.Text = "Proses Bulan Saham Anggota"
        '
        'Menu_Transaksi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(954, 709)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnTransaksiTabungan)
        Me.Controls.Add(Me.btnTransaksiDeposito)
        Me.Controls.Add(Me.btnSimpananAnggota)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnTransaksiKredit)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Menu_Transaksi"
        Me.ShowInTaskbar = False
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Context_Tabungan.ResumeLayout(False)
        Me.Context_Kredit.ResumeLayout(False)
        Me.Context_Deposito.ResumeLayout(False)
        Me.Context_Anggota.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTransaksiKredit As System.Windows.Forms.Button
    Friend WithEvents btnSimpananAnggota As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnTransaksiDeposito As System.Windows.Forms.Button
    Friend WithEvents btnTransaksiTabungan As System.Windows.Forms.Button
    Friend WithEvents Context_Tabungan As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTransaksiTabungan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBungaTabungan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Kredit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAngsuran As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTabunganWajib As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPenyesuaianDataLama As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Deposito As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuPenarikanDeposito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBungaDeposito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDaftarBungaDeposito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconColour As System.Windows.Forms.ImageList
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
    Friend WithEvents IconHome As System.Windows.Forms.ImageList
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Context_Anggota As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSimpananAnggota As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBulanSaham As System.Windows.Forms.ToolStripMenuItem
End Class
