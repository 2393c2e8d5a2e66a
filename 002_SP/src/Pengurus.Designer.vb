<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pengurus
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLokasi = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKetua = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSekretaris = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBendahara = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKredit = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSimpanan = New System.Windows.Forms.TextBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(10, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lokasi"
        '
        'txtLokasi
        '
        Me.txtLokasi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtLokasi.Location = New System.Drawing.Point(130, 12)
        Me.txtLokasi.Name = "txtLokasi"
        Me.txtLokasi.Size = New System.Drawing.Size(250, 25)
        Me.txtLokasi.TabIndex = 1
        Me.txtLokasi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ketua"
        '
        'txtKetua
        '
        Me.txtKetua.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKetua.Location = New System.Drawing.Point(130, 43)
        Me.txtKetua.Name = "txtKetua"
        Me.txtKetua.Size = New System.Drawing.Size(250, 25)
        Me.txtKetua.TabIndex = 3
        Me.txtKetua.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(10, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Sekretaris"
        '
        'txtSekretaris
        '
        Me.txtSekretaris.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSekretaris.Location = New System.Drawing.Point(130, 74)
        Me.txtSekretaris.Name = "txtSekretaris"
        Me.txtSekretaris.Size = New System.Drawing.Size(250, 25)
        Me.txtSekretaris.TabIndex = 5
        Me.txtSekretaris.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(10, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Bendahara"
        '
        'txtBendahara
        '
        Me.txtBendahara.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtBendahara.Location = New System.Drawing.Point(130, 105)
        Me.txtBendahara.Name = "txtBendahara"
        Me.txtBendahara.Size = New System.Drawing.Size(250, 25)
        Me.txtBendahara.TabIndex = 7
        Me.txtBendahara.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(10, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Kabag. Kredit"
        '
        'txtKredit
        '
        Me.txtKredit.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKredit.Location = New System.Drawing.Point(130, 136)
        Me.txtKredit.Name = "txtKredit"
        Me.txtKredit.Size = New System.Drawing.Size(250, 25)
        Me.txtKredit.TabIndex = 9
        Me.txtKredit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(10, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Kabag. Simpanan"
        '
        'txtSimpanan
        '
        Me.txtSimpanan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSimpanan.Location = New System.Drawing.Point(130, 167)
        Me.txtSimpanan.Name = "txtSimpanan"
        Me.txtSimpanan.Size = New System.Drawing.Size(250, 25)
        Me.txtSimpanan.TabIndex = 11
        Me.txtSimpanan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'btnSimpan
        '
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnSimpan.Location = New System.Drawing.Point(224, 196)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 30)
        Me.btnSimpan.TabIndex = 12
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnTutup.Location = New System.Drawing.Point(305, 196)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 30)
        Me.btnTutup.TabIndex = 13
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'Pengurus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(400, 235)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.txtSimpanan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKredit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtBendahara)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSekretaris)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKetua)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLokasi)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Pengurus"
        Me.Text = "Pengurus"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLokasi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKetua As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSekretaris As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBendahara As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKredit As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSimpanan As System.Windows.Forms.TextBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
