<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktiva_Jenis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktiva_Jenis))
        Me.DG = New System.Windows.Forms.DataGridView
        Me.txtJenis = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtAkunHargaPerolehan = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAkunPenyusutan = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnTutup = New System.Windows.Forms.Button
        Me.btnHapus = New System.Windows.Forms.Button
        Me.btnSimpan = New System.Windows.Forms.Button
        Me.btnBatal = New System.Windows.Forms.Button
        Me.btnCariHP = New System.Windows.Forms.Button
        Me.btnCaruiPenyusutan = New System.Windows.Forms.Button
        Me.btnCariBiaya = New System.Windows.Forms.Button
        Me.txtAkunBiaya = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DG
        '
        Me.DG.AllowUserToAddRows = False
        Me.DG.AllowUserToDeleteRows = False
        Me.DG.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DG.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG.Location = New System.Drawing.Point(0, 215)
        Me.DG.Name = "DG"
        Me.DG.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DG.Size = New System.Drawing.Size(566, 200)
        Me.DG.TabIndex = 5
        '
        'txtJenis
        '
        Me.txtJenis.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtJenis.Location = New System.Drawing.Point(197, 12)
        Me.txtJenis.Name = "txtJenis"
        Me.txtJenis.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtJenis.Size = New System.Drawing.Size(357, 25)
        Me.txtJenis.TabIndex = 223
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(12, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 17)
        Me.Label21.TabIndex = 224
        Me.Label21.Text = "Nama Jenis"
        '
        'txtAkunHargaPerolehan
        '
        Me.txtAkunHargaPerolehan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAkunHargaPerolehan.Location = New System.Drawing.Point(197, 43)
        Me.txtAkunHargaPerolehan.Name = "txtAkunHargaPerolehan"
        Me.txtAkunHargaPerolehan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAkunHargaPerolehan.Size = New System.Drawing.Size(196, 25)
        Me.txtAkunHargaPerolehan.TabIndex = 225
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(12, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 17)
        Me.Label1.TabIndex = 226
        Me.Label1.Text = "Akun Harga Perolehan"
        '
        'txtAkunPenyusutan
        '
        Me.txtAkunPenyusutan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAkunPenyusutan.Location = New System.Drawing.Point(197, 74)
        Me.txtAkunPenyusutan.Name = "txtAkunPenyusutan"
        Me.txtAkunPenyusutan.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAkunPenyusutan.Size = New System.Drawing.Size(196, 25)
        Me.txtAkunPenyusutan.TabIndex = 227
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(12, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 17)
        Me.Label2.TabIndex = 228
        Me.Label2.Text = "Akun Akumulasi Penyusutan"
        '
        'btnTutup
        '
        Me.btnTutup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTutup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnTutup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTutup.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTutup.ForeColor = System.Drawing.Color.Black
        Me.btnTutup.Image = CType(resources.GetObject("btnTutup.Image"), System.Drawing.Image)
        Me.btnTutup.Location = New System.Drawing.Point(494, 151)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(60, 39)
        Me.btnTutup.TabIndex = 157
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'btnHapus
        '
        Me.btnHapus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnHapus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnHapus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHapus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHapus.ForeColor = System.Drawing.Color.Black
        Me.btnHapus.Image = CType(resources.GetObject("btnHapus.Image"), System.Drawing.Image)
        Me.btnHapus.Location = New System.Drawing.Point(428, 151)
        Me.btnHapus.Name = "btnHapus"
        Me.btnHapus.Size = New System.Drawing.Size(60, 39)
        Me.btnHapus.TabIndex = 158
        Me.btnHapus.Text = "&Hapus"
        Me.btnHapus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHapus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHapus.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(296, 151)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(60, 39)
        Me.btnSimpan.TabIndex = 156
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnBatal
        '
        Me.btnBatal.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBatal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnBatal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBatal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBatal.ForeColor = System.Drawing.Color.Black
        Me.btnBatal.Image = CType(resources.GetObject("btnBatal.Image"), System.Drawing.Image)
        Me.btnBatal.Location = New System.Drawing.Point(362, 151)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(60, 39)
        Me.btnBatal.TabIndex = 155
        Me.btnBatal.Text = "&Batal"
        Me.btnBatal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBatal.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnCariHP
        '
        Me.btnCariHP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariHP.Location = New System.Drawing.Point(412, 44)
        Me.btnCariHP.Name = "btnCariHP"
        Me.btnCariHP.Size = New System.Drawing.Size(143, 23)
        Me.btnCariHP.TabIndex = 229
        Me.btnCariHP.Text = "Cari"
        Me.btnCariHP.UseVisualStyleBackColor = True
        '
        'btnCaruiPenyusutan
        '
        Me.btnCaruiPenyusutan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCaruiPenyusutan.Location = New System.Drawing.Point(411, 75)
        Me.btnCaruiPenyusutan.Name = "btnCaruiPenyusutan"
        Me.btnCaruiPenyusutan.Size = New System.Drawing.Size(143, 23)
        Me.btnCaruiPenyusutan.TabIndex = 230
        Me.btnCaruiPenyusutan.Text = "Cari"
        Me.btnCaruiPenyusutan.UseVisualStyleBackColor = True
        '
        'btnCariBiaya
        '
        Me.btnCariBiaya.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCariBiaya.Location = New System.Drawing.Point(411, 106)
        Me.btnCariBiaya.Name = "btnCariBiaya"
        Me.btnCariBiaya.Size = New System.Drawing.Size(143, 23)
        Me.btnCariBiaya.TabIndex = 233
        Me.btnCariBiaya.Text = "Cari"
        Me.btnCariBiaya.UseVisualStyleBackColor = True
        '
        'txtAkunBiaya
        '
        Me.txtAkunBiaya.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAkunBiaya.Location = New System.Drawing.Point(197, 105)
        Me.txtAkunBiaya.Name = "txtAkunBiaya"
        Me.txtAkunBiaya.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAkunBiaya.Size = New System.Drawing.Size(196, 25)
        Me.txtAkunBiaya.TabIndex = 231
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(12, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 17)
        Me.Label3.TabIndex = 232
        Me.Label3.Text = "Akun Biaya Penyusutan"
        '
        'Aktiva_Jenis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(566, 415)
        Me.Controls.Add(Me.btnCariBiaya)
        Me.Controls.Add(Me.txtAkunBiaya)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCaruiPenyusutan)
        Me.Controls.Add(Me.btnCariHP)
        Me.Controls.Add(Me.txtAkunPenyusutan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAkunHargaPerolehan)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtJenis)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btnHapus)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.DG)
        Me.Name = "Aktiva_Jenis"
        Me.Text = "Jenis Aktiva Tetap"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents btnHapus As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents txtJenis As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAkunHargaPerolehan As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAkunPenyusutan As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCariHP As System.Windows.Forms.Button
    Friend WithEvents btnCaruiPenyusutan As System.Windows.Forms.Button
    Friend WithEvents btnCariBiaya As System.Windows.Forms.Button
    Friend WithEvents txtAkunBiaya As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
