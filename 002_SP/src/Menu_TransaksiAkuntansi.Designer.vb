<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu_TransaksiAkuntansi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu_TransaksiAkuntansi))
        Me.btnBKM = New System.Windows.Forms.Button()
        Me.IconColour = New System.Windows.Forms.ImageList(Me.components)
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnJUM = New System.Windows.Forms.Button()
        Me.btnMUT = New System.Windows.Forms.Button()
        Me.btnBKK = New System.Windows.Forms.Button()
        Me.lblMinimize = New System.Windows.Forms.LinkLabel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.IconHome = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'btnBKM
        '
        Me.btnBKM.BackColor = System.Drawing.Color.Transparent
        Me.btnBKM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBKM.FlatAppearance.BorderSize = 0
        Me.btnBKM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBKM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBKM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBKM.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBKM.ImageIndex = 1
        Me.btnBKM.ImageList = Me.IconColour
        Me.btnBKM.Location = New System.Drawing.Point(188, 12)
        Me.btnBKM.Name = "btnBKM"
        Me.btnBKM.Size = New System.Drawing.Size(200, 200)
        Me.btnBKM.TabIndex = 2
        Me.btnBKM.Text = "Kas/Bank Masuk"
        Me.btnBKM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBKM.UseVisualStyleBackColor = False
        '
        'IconColour
        '
        Me.IconColour.ImageStream = CType(resources.GetObject("IconColour.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconColour.TransparentColor = System.Drawing.Color.Transparent
        Me.IconColour.Images.SetKeyName(0, "backspace-128.png")
        Me.IconColour.Images.SetKeyName(1, "Downloads.png")
        Me.IconColour.Images.SetKeyName(2, "Power - Switch User.png")
        Me.IconColour.Images.SetKeyName(3, "Power - Log Off.png")
        Me.IconColour.Images.SetKeyName(4, "Origins.png")
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "backspace-128.png")
        Me.IconList.Images.SetKeyName(1, "multiple_input-128.png")
        Me.IconList.Images.SetKeyName(2, "data_in_both_directions-128.png")
        Me.IconList.Images.SetKeyName(3, "money_bag-128.png")
        Me.IconList.Images.SetKeyName(4, "nfc_n-128.png")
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
        Me.btnJUM.ImageIndex = 4
        Me.btnJUM.ImageList = Me.IconColour
        Me.btnJUM.Location = New System.Drawing.Point(631, 237)
        Me.btnJUM.Name = "btnJUM"
        Me.btnJUM.Size = New System.Drawing.Size(200, 200)
        Me.btnJUM.TabIndex = 4
        Me.btnJUM.Text = "Non Kas"
        Me.btnJUM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnJUM.UseVisualStyleBackColor = False
        '
        'btnMUT
        '
        Me.btnMUT.BackColor = System.Drawing.Color.Transparent
        Me.btnMUT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMUT.FlatAppearance.BorderSize = 0
        Me.btnMUT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnMUT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnMUT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMUT.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMUT.ImageIndex = 2
        Me.btnMUT.ImageList = Me.IconColour
        Me.btnMUT.Location = New System.Drawing.Point(188, 237)
        Me.btnMUT.Name = "btnMUT"
        Me.btnMUT.Size = New System.Drawing.Size(200, 200)
        Me.btnMUT.TabIndex = 5
        Me.btnMUT.Text = "Mutasi Antar Kas/Bank"
        Me.btnMUT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMUT.UseVisualStyleBackColor = False
        '
        'btnBKK
        '
        Me.btnBKK.BackColor = System.Drawing.Color.Transparent
        Me.btnBKK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBKK.FlatAppearance.BorderSize = 0
        Me.btnBKK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnBKK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnBKK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBKK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBKK.ImageIndex = 3
        Me.btnBKK.ImageList = Me.IconColour
        Me.btnBKK.Location = New System.Drawing.Point(631, 12)
        Me.btnBKK.Name = "btnBKK"
        Me.btnBKK.Size = New System.Drawing.Size(200, 200)
        Me.btnBKK.TabIndex = 6
        Me.btnBKK.Text = "Kas/Bank Keluar"
        Me.btnBKK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBKK.UseVisualStyleBackColor = False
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
        Me.lblMinimize.TabIndex = 17
        Me.lblMinimize.TabStop = True
        Me.lblMinimize.Text = "Minimize Me"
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
        Me.btnBack.TabIndex = 23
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
        'Menu_TransaksiAkuntansi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(954, 709)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.btnBKK)
        Me.Controls.Add(Me.btnMUT)
        Me.Controls.Add(Me.btnJUM)
        Me.Controls.Add(Me.btnBKM)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Menu_TransaksiAkuntansi"
        Me.ShowInTaskbar = False
        Me.Text = "SP-KSP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBKM As System.Windows.Forms.Button
    Friend WithEvents btnJUM As System.Windows.Forms.Button
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents btnMUT As System.Windows.Forms.Button
    Friend WithEvents btnBKK As System.Windows.Forms.Button
    Friend WithEvents lblMinimize As System.Windows.Forms.LinkLabel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents IconHome As System.Windows.Forms.ImageList
    Friend WithEvents IconColour As System.Windows.Forms.ImageList

End Class
