<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nasabah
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
        Me.txtNo_ID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNo_Identitas = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTempatLahir = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtTanggalLahir = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rdo1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAlamat = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKota = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtProvinsi = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTelephone = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPekerjaan = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtAgama = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtIbuKandung = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAhliWaris = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtWil = New System.Windows.Forms.TextBox()
        Me.rdo2 = New System.Windows.Forms.RadioButton()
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
        Me.Label1.Text = "ID Nasabah"
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_ID.Location = New System.Drawing.Point(130, 12)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(270, 25)
        Me.txtNo_ID.TabIndex = 1
        Me.txtNo_ID.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(10, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nama"
        '
        'txtNama
        '
        Me.txtNama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNama.Location = New System.Drawing.Point(130, 43)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(270, 25)
        Me.txtNama.TabIndex = 3
        Me.txtNama.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(10, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "No. Identitas"
        '
        'txtNo_Identitas
        '
        Me.txtNo_Identitas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNo_Identitas.Location = New System.Drawing.Point(130, 74)
        Me.txtNo_Identitas.Name = "txtNo_Identitas"
        Me.txtNo_Identitas.Size = New System.Drawing.Size(270, 25)
        Me.txtNo_Identitas.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(10, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tempat Lahir"
        '
        'txtTempatLahir
        '
        Me.txtTempatLahir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTempatLahir.Location = New System.Drawing.Point(130, 105)
        Me.txtTempatLahir.Name = "txtTempatLahir"
        Me.txtTempatLahir.Size = New System.Drawing.Size(270, 25)
        Me.txtTempatLahir.TabIndex = 7
        Me.txtTempatLahir.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(10, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Tanggal Lahir"
        '
        'dtTanggalLahir
        '
        Me.dtTanggalLahir.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.dtTanggalLahir.Location = New System.Drawing.Point(130, 136)
        Me.dtTanggalLahir.Name = "dtTanggalLahir"
        Me.dtTanggalLahir.Size = New System.Drawing.Size(150, 25)
        Me.dtTanggalLahir.TabIndex = 9
        Me.dtTanggalLahir.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(10, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Jenis Kelamin"
        '
        'rdo1
        '
        Me.rdo1.AutoSize = True
        Me.rdo1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdo1.Location = New System.Drawing.Point(130, 167)
        Me.rdo1.Name = "rdo1"
        Me.rdo1.TabIndex = 11
        Me.rdo1.Text = "Laki-Laki"
        Me.rdo1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(10, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Alamat"
        '
        'txtAlamat
        '
        Me.txtAlamat.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAlamat.Location = New System.Drawing.Point(130, 198)
        Me.txtAlamat.Name = "txtAlamat"
        Me.txtAlamat.Size = New System.Drawing.Size(270, 25)
        Me.txtAlamat.TabIndex = 13
        Me.txtAlamat.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(10, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Kota"
        '
        'txtKota
        '
        Me.txtKota.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtKota.Location = New System.Drawing.Point(130, 229)
        Me.txtKota.Name = "txtKota"
        Me.txtKota.Size = New System.Drawing.Size(270, 25)
        Me.txtKota.TabIndex = 15
        Me.txtKota.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(10, 263)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Provinsi"
        '
        'txtProvinsi
        '
        Me.txtProvinsi.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtProvinsi.Location = New System.Drawing.Point(130, 260)
        Me.txtProvinsi.Name = "txtProvinsi"
        Me.txtProvinsi.Size = New System.Drawing.Size(270, 25)
        Me.txtProvinsi.TabIndex = 17
        Me.txtProvinsi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(10, 294)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Telephone"
        '
        'txtTelephone
        '
        Me.txtTelephone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTelephone.Location = New System.Drawing.Point(130, 291)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(270, 25)
        Me.txtTelephone.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(10, 325)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Pekerjaan"
        '
        'txtPekerjaan
        '
        Me.txtPekerjaan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPekerjaan.Location = New System.Drawing.Point(130, 322)
        Me.txtPekerjaan.Name = "txtPekerjaan"
        Me.txtPekerjaan.Size = New System.Drawing.Size(270, 25)
        Me.txtPekerjaan.TabIndex = 21
        Me.txtPekerjaan.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(10, 356)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Agama"
        '
        'txtAgama
        '
        Me.txtAgama.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAgama.Location = New System.Drawing.Point(130, 353)
        Me.txtAgama.Name = "txtAgama"
        Me.txtAgama.Size = New System.Drawing.Size(270, 25)
        Me.txtAgama.TabIndex = 23
        Me.txtAgama.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(10, 387)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Ibu Kandung"
        '
        'txtIbuKandung
        '
        Me.txtIbuKandung.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtIbuKandung.Location = New System.Drawing.Point(130, 384)
        Me.txtIbuKandung.Name = "txtIbuKandung"
        Me.txtIbuKandung.Size = New System.Drawing.Size(270, 25)
        Me.txtIbuKandung.TabIndex = 25
        Me.txtIbuKandung.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label14.Location = New System.Drawing.Point(10, 418)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Ahli Waris"
        '
        'txtAhliWaris
        '
        Me.txtAhliWaris.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAhliWaris.Location = New System.Drawing.Point(130, 415)
        Me.txtAhliWaris.Name = "txtAhliWaris"
        Me.txtAhliWaris.Size = New System.Drawing.Size(270, 25)
        Me.txtAhliWaris.TabIndex = 27
        Me.txtAhliWaris.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(10, 449)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Wilayah"
        '
        'txtWil
        '
        Me.txtWil.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtWil.Location = New System.Drawing.Point(130, 446)
        Me.txtWil.Name = "txtWil"
        Me.txtWil.Size = New System.Drawing.Size(270, 25)
        Me.txtWil.TabIndex = 29
        '
        'rdo2
        '
        Me.rdo2.AutoSize = True
        Me.rdo2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rdo2.Location = New System.Drawing.Point(240, 167)
        Me.rdo2.Name = "rdo2"
        Me.rdo2.TabIndex = 30
        Me.rdo2.Text = "Perempuan"
        Me.rdo2.UseVisualStyleBackColor = True
        '
        'btnSimpan
        '
        Me.btnSimpan.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnSimpan.Location = New System.Drawing.Point(254, 490)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 30)
        Me.btnSimpan.TabIndex = 31
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnTutup.Location = New System.Drawing.Point(335, 490)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 30)
        Me.btnTutup.TabIndex = 32
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnTutup
        Me.ClientSize = New System.Drawing.Size(420, 530)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.rdo2)
        Me.Controls.Add(Me.txtWil)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtAhliWaris)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtIbuKandung)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtAgama)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtPekerjaan)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtProvinsi)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtKota)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtAlamat)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.rdo1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtTanggalLahir)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTempatLahir)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNo_Identitas)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNo_ID)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Nasabah"
        Me.Text = "Nasabah"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Identitas As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTempatLahir As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtTanggalLahir As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rdo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKota As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtProvinsi As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPekerjaan As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAgama As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIbuKandung As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAhliWaris As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWil As System.Windows.Forms.TextBox
    Friend WithEvents rdo2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
End Class
