<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_LaporanAkuntansi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_LaporanAkuntansi))
        Me.btnJUM = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnLaporanKeuangan = New System.Windows.Forms.Button()
        Me.btnBukuBesar = New System.Windows.Forms.Button()
        Me.IconHome = New System.Windows.Forms.ImageList(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnJUM
        '
        Me.btnJUM.BackColor = System.Drawing.Color.Transparent
        Me.btnJUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJUM.FlatAppearance.BorderSize = 0
        Me.btnJUM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnJUM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnJUM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJUM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJUM.ImageIndex = 0
        Me.btnJUM.ImageList = Me.IconColour
        Me.btnJUM.Location = New System.Drawing.Point(188, 12)
        Me.btnJUM.Name = "btnJUM"
        Me.btnJUM.Size = New System.Drawing.Size(200, 200)
        Me.btnJUM.TabIndex = 0
        Me.btnJUM.Text = "Jurnal Umum"
        Me.btnJUM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnJUM.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "Share alt 2.png")
        Me.IconColour.Images.SetKeyName(1, "Explorer alt.png")
        Me.IconColour.Images.SetKeyName(2, "Task Manager.png")
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "backspace-128.png")
        Me.IconList.Images.SetKeyName(1, "money_bag-128.png")
        Me.IconList.Images.SetKeyName(2, "book_stack-128.png")
        Me.IconList.Images.SetKeyName(3, "list_ingredients-128.png")
        '
        'btnLaporanKeuangan
        '
        Me.btnLaporanKeuangan.BackColor = System.Drawing.Color.Transparent
        Me.btnLaporanKeuangan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLaporanKeuangan.FlatAppearance.BorderSize = 0
        Me.btnLaporanKeuangan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLaporanKeuangan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLaporanKeuangan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLaporanKeuangan.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaporanKeuangan.ImageIndex = 2
        Me.btnLaporanKeuangan.ImageList = Me.IconColour
        Me.btnLaporanKeuangan.Location = New System.Drawing.Point(631, 12)
        Me.btnLaporanKeuangan.Name = "btnLaporanKeuangan"
        Me.btnLaporanKeuangan.Size = New System.Drawing.Size(200, 200)
        Me.btnLaporanKeuangan.TabIndex = 2
        Me.btnLaporanKeuangan.Text = "Laporan Keuangan"
        Me.btnLaporanKeuangan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLaporanKeuangan.UseVisualStyleBackColor = False
        '
        'btnBukuBesar
        '
        Me.btnBukuBesar.BackColor = System.Drawing.Color.Transparent
        Me.btnBukuBesar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBukuBesar.FlatAppearance.BorderSize = 0
        Me.btnBukuBesar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBukuBesar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBukuBesar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBukuBesar.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBukuBesar.ImageIndex = 1
        Me.btnBukuBesar.ImageList = Me.IconColour
        Me.btnBukuBesar.Location = New System.Drawing.Point(414, 12)
        Me.btnBukuBesar.Name = "btnBukuBesar"
        Me.btnBukuBesar.Size = New System.Drawing.Size(200, 200)
        Me.btnBukuBesar.TabIndex = 1
        Me.btnBukuBesar.Text = "Buku Besar"
        Me.btnBukuBesar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBukuBesar.UseVisualStyleBackColor = False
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
        Me.btnBack.TabIndex = 20
        Me.btnBack.Text = "Home"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBack.UseVisualStyleBackColor = True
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
        Me.lblMinimize.TabIndex = 21
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
        '
        'Menu_LaporanAkuntansi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(954, 709)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnBukuBesar)
        Me.Controls.Add(Me.btnLaporanKeuangan)
        Me.Controls.Add(Me.btnJUM)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Menu_LaporanAkuntansi"
        Me.ShowInTaskbar = False
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnJUM As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnLaporanKeuangan As System.Windows.Forms.Button
    Friend WithEvents btnBukuBesar As System.Windows.Forms.Button
    Friend WithEvents IconHome As System.Windows.Forms.ImageList
    Friend WithEvents IconColour As System.Windows.Forms.ImageList
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
End Class
