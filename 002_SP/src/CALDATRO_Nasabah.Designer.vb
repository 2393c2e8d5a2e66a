<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CALDATRO_Nasabah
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNo_Rek = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNo_ID = New System.Windows.Forms.TextBox()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboJenis = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtTgl_Buka = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtJT = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPremi = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBunga = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPenalti = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSaldo_Awal = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtKolektor = New System.Windows.Forms.TextBox()
        Me.btnCariKolektor = New System.Windows.Forms.Button()
        Me.txtNamaKolektor = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTBS_Rek = New System.Windows.Forms.TextBox()
        Me.btnCariTBS = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDiterima = New System.Windows.Forms.TextBox()
        Me.Chk_Lama = New System.Windows.Forms.CheckBox()
        Me.chkAktif = New System.Windows.Forms.CheckBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.mnuPrint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuIlustrasi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSertifikat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No. Rekening"
        '
        'txtNo_Rek
        '
        Me.txtNo_Rek.Location = New System.Drawing.Point(130, 12)
        Me.txtNo_Rek.Name = "txtNo_Rek"
        Me.txtNo_Rek.Size = New System.Drawing.Size(100, 20)
        Me.txtNo_Rek.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ID Nasabah"
        '
        'txtNo_ID
        '
        Me.txtNo_ID.Location = New System.Drawing.Point(130, 38)
        Me.txtNo_ID.Name = "txtNo_ID"
        Me.txtNo_ID.Size = New System.Drawing.Size(100, 20)
        Me.txtNo_ID.TabIndex = 3
        '
        'txtNama
        '
        Me.txtNama.ReadOnly = True
        Me.txtNama.Location = New System.Drawing.Point(236, 38)
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(240, 20)
        Me.txtNama.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Jenis"
        '
        'cboJenis
        '
        Me.cboJenis.FormattingEnabled = True
        Me.cboJenis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJenis.Location = New System.Drawing.Point(130, 64)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(160, 20)
        Me.cboJenis.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Tanggal Buka"
        '
        'dtTgl_Buka
        '
        Me.dtTgl_Buka.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTgl_Buka.CustomFormat = "dd/MM/yyyy"
        Me.dtTgl_Buka.Location = New System.Drawing.Point(130, 90)
        Me.dtTgl_Buka.Name = "dtTgl_Buka"
        Me.dtTgl_Buka.Size = New System.Drawing.Size(100, 20)
        Me.dtTgl_Buka.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Jangka Waktu (Bulan)"
        '
        'txtJW
        '
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtJW.Location = New System.Drawing.Point(130, 116)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(60, 20)
        Me.txtJW.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Jatuh Tempo"
        '
        'dtJT
        '
        Me.dtJT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtJT.CustomFormat = "dd/MM/yyyy"
        Me.dtJT.Enabled = False
        Me.dtJT.Location = New System.Drawing.Point(130, 142)
        Me.dtJT.Name = "dtJT"
        Me.dtJT.Size = New System.Drawing.Size(100, 20)
        Me.dtJT.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Setoran / Bulan"
        '
        'txtPremi
        '
        Me.txtPremi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPremi.Location = New System.Drawing.Point(130, 168)
        Me.txtPremi.Name = "txtPremi"
        Me.txtPremi.Size = New System.Drawing.Size(120, 20)
        Me.txtPremi.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Suku Bunga (%)"
        '
        'txtBunga
        '
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBunga.Location = New System.Drawing.Point(130, 194)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(60, 20)
        Me.txtBunga.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Penalti"
        '
        'txtPenalti
        '
        Me.txtPenalti.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPenalti.Location = New System.Drawing.Point(130, 220)
        Me.txtPenalti.Name = "txtPenalti"
        Me.txtPenalti.Size = New System.Drawing.Size(120, 20)
        Me.txtPenalti.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Saldo Awal"
        '
        'txtSaldo_Awal
        '
        Me.txtSaldo_Awal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSaldo_Awal.Location = New System.Drawing.Point(130, 246)
        Me.txtSaldo_Awal.Name = "txtSaldo_Awal"
        Me.txtSaldo_Awal.Size = New System.Drawing.Size(120, 20)
        Me.txtSaldo_Awal.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Kolektor"
        '
        'txtKolektor
        '
        Me.txtKolektor.Location = New System.Drawing.Point(130, 272)
        Me.txtKolektor.Name = "txtKolektor"
        Me.txtKolektor.Size = New System.Drawing.Size(80, 20)
        Me.txtKolektor.TabIndex = 22
        '
        'btnCariKolektor
        '
        Me.btnCariKolektor.Location = New System.Drawing.Point(216, 272)
        Me.btnCariKolektor.Name = "btnCariKolektor"
        Me.btnCariKolektor.Size = New System.Drawing.Size(30, 23)
        Me.btnCariKolektor.TabIndex = 23
        Me.btnCariKolektor.Text = "..."
        Me.btnCariKolektor.UseVisualStyleBackColor = True
        '
        'txtNamaKolektor
        '
        Me.txtNamaKolektor.ReadOnly = True
        Me.txtNamaKolektor.Location = New System.Drawing.Point(252, 272)
        Me.txtNamaKolektor.Name = "txtNamaKolektor"
        Me.txtNamaKolektor.Size = New System.Drawing.Size(150, 20)
        Me.txtNamaKolektor.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 301)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Rek. Tabungan"
        '
        'txtTBS_Rek
        '
        Me.txtTBS_Rek.Location = New System.Drawing.Point(130, 298)
        Me.txtTBS_Rek.Name = "txtTBS_Rek"
        Me.txtTBS_Rek.Size = New System.Drawing.Size(100, 20)
        Me.txtTBS_Rek.TabIndex = 26
        '
        'btnCariTBS
        '
        Me.btnCariTBS.Location = New System.Drawing.Point(236, 298)
        Me.btnCariTBS.Name = "btnCariTBS"
        Me.btnCariTBS.Size = New System.Drawing.Size(30, 23)
        Me.btnCariTBS.TabIndex = 27
        Me.btnCariTBS.Text = "..."
        Me.btnCariTBS.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 327)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(115, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Diterima Oleh"
        '
        'txtDiterima
        '
        Me.txtDiterima.Location = New System.Drawing.Point(130, 324)
        Me.txtDiterima.Name = "txtDiterima"
        Me.txtDiterima.Size = New System.Drawing.Size(240, 20)
        Me.txtDiterima.TabIndex = 29
        '
        'Chk_Lama
        '
        Me.Chk_Lama.AutoSize = True
        Me.Chk_Lama.Location = New System.Drawing.Point(130, 350)
        Me.Chk_Lama.Name = "Chk_Lama"
        Me.Chk_Lama.Size = New System.Drawing.Size(100, 17)
        Me.Chk_Lama.TabIndex = 30
        Me.Chk_Lama.Text = "Data Lama"
        '
        'chkAktif
        '
        Me.chkAktif.AutoSize = True
        Me.chkAktif.Location = New System.Drawing.Point(236, 350)
        Me.chkAktif.Name = "chkAktif"
        Me.chkAktif.Size = New System.Drawing.Size(100, 17)
        Me.chkAktif.TabIndex = 31
        Me.chkAktif.Text = "Aktif"
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(12, 376)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 32
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnBatal
        '
        Me.btnBatal.Location = New System.Drawing.Point(93, 376)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(75, 23)
        Me.btnBatal.TabIndex = 33
        Me.btnBatal.Text = "Batal"
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(174, 376)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 34
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Location = New System.Drawing.Point(255, 376)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 23)
        Me.btnTutup.TabIndex = 35
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'mnuPrint
        '
        Me.mnuPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIlustrasi, Me.mnuDetail, Me.mnuSertifikat})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(201, 70)
        '
        'mnuIlustrasi
        '
        Me.mnuIlustrasi.Name = "mnuIlustrasi"
        Me.mnuIlustrasi.Size = New System.Drawing.Size(200, 22)
        Me.mnuIlustrasi.Text = "Ilustrasi"
        '
        'mnuDetail
        '
        Me.mnuDetail.Name = "mnuDetail"
        Me.mnuDetail.Size = New System.Drawing.Size(200, 22)
        Me.mnuDetail.Text = "Detail Nasabah"
        '
        'mnuSertifikat
        '
        Me.mnuSertifikat.Name = "mnuSertifikat"
        Me.mnuSertifikat.Size = New System.Drawing.Size(200, 22)
        Me.mnuSertifikat.Text = "Sertifikat"
        '
        'CALDATRO_Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 416)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.chkAktif)
        Me.Controls.Add(Me.Chk_Lama)
        Me.Controls.Add(Me.txtDiterima)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnCariTBS)
        Me.Controls.Add(Me.txtTBS_Rek)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtNamaKolektor)
        Me.Controls.Add(Me.btnCariKolektor)
        Me.Controls.Add(Me.txtKolektor)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtSaldo_Awal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtPenalti)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtBunga)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPremi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtJT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtJW)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtTgl_Buka)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboJenis)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.txtNo_ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNo_Rek)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CALDATRO_Nasabah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nasabah Tabungan Berjangka"
        Me.mnuPrint.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNo_Rek As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNo_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboJenis As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtTgl_Buka As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtJT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPremi As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPenalti As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSaldo_Awal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtKolektor As System.Windows.Forms.TextBox
    Friend WithEvents btnCariKolektor As System.Windows.Forms.Button
    Friend WithEvents txtNamaKolektor As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Rek As System.Windows.Forms.TextBox
    Friend WithEvents btnCariTBS As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDiterima As System.Windows.Forms.TextBox
    Friend WithEvents Chk_Lama As System.Windows.Forms.CheckBox
    Friend WithEvents chkAktif As System.Windows.Forms.CheckBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents mnuPrint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuIlustrasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDetail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSertifikat As System.Windows.Forms.ToolStripMenuItem
End Class
