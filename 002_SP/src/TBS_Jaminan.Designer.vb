<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TBS_Jaminan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TBS_Jaminan))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCari_Kredit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSisa_Kredit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNama_Kredit = New System.Windows.Forms.TextBox()
        Me.txtNo_Rek_Kredit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCari_Tab = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSaldo_Tab = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNama_Tab = New System.Windows.Forms.TextBox()
        Me.txtNo_Rek_Tab = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnHapus = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnCari_Kredit)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSisa_Kredit)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNama_Kredit)
        Me.GroupBox1.Controls.Add(Me.txtNo_Rek_Kredit)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 152)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(454, 134)
        Me.GroupBox1.TabIndex = 229
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detail Kredit"
        '
        'btnCari_Kredit
        '
        Me.btnCari_Kredit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCari_Kredit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCari_Kredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCari_Kredit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari_Kredit.ForeColor = System.Drawing.Color.Black
        Me.btnCari_Kredit.Image = CType(resources.GetObject("btnCari_Kredit.Image"), System.Drawing.Image)
        Me.btnCari_Kredit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCari_Kredit.Location = New System.Drawing.Point(302, 29)
        Me.btnCari_Kredit.Name = "btnCari_Kredit"
        Me.btnCari_Kredit.Size = New System.Drawing.Size(60, 25)
        Me.btnCari_Kredit.TabIndex = 210
        Me.btnCari_Kredit.Text = "Cari"
        Me.btnCari_Kredit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari_Kredit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari_Kredit.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(21, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 17)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Sisa Kredit/Kunci Saldo"
        '
        'txtSisa_Kredit
        '
        Me.txtSisa_Kredit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSisa_Kredit.Location = New System.Drawing.Point(181, 91)
        Me.txtSisa_Kredit.Name = "txtSisa_Kredit"
        Me.txtSisa_Kredit.Size = New System.Drawing.Size(267, 25)
        Me.txtSisa_Kredit.TabIndex = 153
        Me.txtSisa_Kredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(21, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 17)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Nama"
        '
        'txtNama_Kredit
        '
        Me.txtNama_Kredit.Enabled = False
        Me.txtNama_Kredit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama_Kredit.Location = New System.Drawing.Point(181, 60)
        Me.txtNama_Kredit.Name = "txtNama_Kredit"
        Me.txtNama_Kredit.Size = New System.Drawing.Size(267, 25)
        Me.txtNama_Kredit.TabIndex = 151
        '
        'txtNo_Rek_Kredit
        '
        Me.txtNo_Rek_Kredit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNo_Rek_Kredit.Location = New System.Drawing.Point(181, 29)
        Me.txtNo_Rek_Kredit.Name = "txtNo_Rek_Kredit"
        Me.txtNo_Rek_Kredit.Size = New System.Drawing.Size(115, 25)
        Me.txtNo_Rek_Kredit.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(21, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 17)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "No.Rek"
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
        Me.btnTutup.Location = New System.Drawing.Point(397, 292)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(69, 41)
        Me.btnTutup.TabIndex = 238
        Me.btnTutup.Text = "&Tutup"
        Me.btnTutup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTutup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSimpan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSimpan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSimpan.ForeColor = System.Drawing.Color.Black
        Me.btnSimpan.Image = CType(resources.GetObject("btnSimpan.Image"), System.Drawing.Image)
        Me.btnSimpan.Location = New System.Drawing.Point(12, 294)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(60, 39)
        Me.btnSimpan.TabIndex = 237
        Me.btnSimpan.Text = "Save"
        Me.btnSimpan.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSimpan.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnCari_Tab)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtSaldo_Tab)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtNama_Tab)
        Me.GroupBox2.Controls.Add(Me.txtNo_Rek_Tab)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(454, 134)
        Me.GroupBox2.TabIndex = 239
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detail Tabungan"
        '
        'btnCari_Tab
        '
        Me.btnCari_Tab.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCari_Tab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCari_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCari_Tab.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCari_Tab.ForeColor = System.Drawing.Color.Black
        Me.btnCari_Tab.Image = CType(resources.GetObject("btnCari_Tab.Image"), System.Drawing.Image)
        Me.btnCari_Tab.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCari_Tab.Location = New System.Drawing.Point(302, 32)
        Me.btnCari_Tab.Name = "btnCari_Tab"
        Me.btnCari_Tab.Size = New System.Drawing.Size(60, 25)
        Me.btnCari_Tab.TabIndex = 210
        Me.btnCari_Tab.Text = "Cari"
        Me.btnCari_Tab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCari_Tab.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCari_Tab.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(21, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Saldo"
        '
        'txtSaldo_Tab
        '
        Me.txtSaldo_Tab.Enabled = False
        Me.txtSaldo_Tab.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldo_Tab.Location = New System.Drawing.Point(181, 94)
        Me.txtSaldo_Tab.Name = "txtSaldo_Tab"
        Me.txtSaldo_Tab.Size = New System.Drawing.Size(267, 25)
        Me.txtSaldo_Tab.TabIndex = 153
        Me.txtSaldo_Tab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(21, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 17)
        Me.Label5.TabIndex = 152
        Me.Label5.Text = "Nama"
        '
        'txtNama_Tab
        '
        Me.txtNama_Tab.Enabled = False
        Me.txtNama_Tab.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNama_Tab.Location = New System.Drawing.Point(181, 63)
        Me.txtNama_Tab.Name = "txtNama_Tab"
        Me.txtNama_Tab.Size = New System.Drawing.Size(267, 25)
        Me.txtNama_Tab.TabIndex = 151
        '
        'txtNo_Rek_Tab
        '
        Me.txtNo_Rek_Tab.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNo_Rek_Tab.Location = New System.Drawing.Point(181, 32)
        Me.txtNo_Rek_Tab.Name = "txtNo_Rek_Tab"
        Me.txtNo_Rek_Tab.Size = New System.Drawing.Size(115, 25)
        Me.txtNo_Rek_Tab.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(21, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 17)
        Me.Label6.TabIndex = 144
        Me.Label6.Text = "No.Rek"
        '
        'btnHapus
        '
        Me.btnHapus.BackColor = System.Drawing.SystemColors.Control
        Me.btnHapus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnHapus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHapus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHapus.ForeColor = System.Drawing.Color.Black
        Me.btnHapus.Image = CType(resources.GetObject("btnHapus.Image"), System.Drawing.Image)
        Me.btnHapus.Location = New System.Drawing.Point(331, 292)
        Me.btnHapus.Name = "btnHapus"
        Me.btnHapus.Size = New System.Drawing.Size(60, 41)
        Me.btnHapus.TabIndex = 240
        Me.btnHapus.Text = "&Hapus"
        Me.btnHapus.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHapus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnHapus.UseVisualStyleBackColor = True
        '
        'TBS_Jaminan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 353)
        Me.Controls.Add(Me.btnHapus)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TBS_Jaminan"
        Me.Text = "Jaminan Kredit"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNama_Kredit As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Rek_Kredit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSisa_Kredit As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSaldo_Tab As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNama_Tab As System.Windows.Forms.TextBox
    Friend WithEvents txtNo_Rek_Tab As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCari_Kredit As System.Windows.Forms.Button
    Friend WithEvents btnCari_Tab As System.Windows.Forms.Button
    Friend WithEvents btnHapus As System.Windows.Forms.Button
End Class
