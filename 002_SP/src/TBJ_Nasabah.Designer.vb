<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TBJ_Nasabah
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
        Me.dtTgl_Simpan = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtJW = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtJT = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBunga = New System.Windows.Forms.TextBox()
        Me.chkTahunan = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSimpanan = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTBS_Rek = New System.Windows.Forms.TextBox()
        Me.btnCariTBS = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboAuto = New System.Windows.Forms.ComboBox()
        Me.Chk_Lama = New System.Windows.Forms.CheckBox()
        Me.btnSimpan = New System.Windows.Forms.Button()
        Me.btnBatal = New System.Windows.Forms.Button()
        Me.btnSplit = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnTutup = New System.Windows.Forms.Button()
        Me.mnuPrint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailNasabah = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailNasabahBack = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.txtNama.Size = New System.Drawing.Size(220, 20)
        Me.txtNama.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Tanggal Simpan"
        '
        'dtTgl_Simpan
        '
        Me.dtTgl_Simpan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTgl_Simpan.CustomFormat = "dd/MM/yyyy"
        Me.dtTgl_Simpan.Location = New System.Drawing.Point(130, 64)
        Me.dtTgl_Simpan.Name = "dtTgl_Simpan"
        Me.dtTgl_Simpan.Size = New System.Drawing.Size(100, 20)
        Me.dtTgl_Simpan.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Jangka Waktu (Bulan)"
        '
        'txtJW
        '
        Me.txtJW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtJW.Location = New System.Drawing.Point(130, 90)
        Me.txtJW.Name = "txtJW"
        Me.txtJW.Size = New System.Drawing.Size(60, 20)
        Me.txtJW.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Jatuh Tempo"
        '
        'dtJT
        '
        Me.dtJT.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtJT.CustomFormat = "dd/MM/yyyy"
        Me.dtJT.Enabled = False
        Me.dtJT.Location = New System.Drawing.Point(130, 116)
        Me.dtJT.Name = "dtJT"
        Me.dtJT.Size = New System.Drawing.Size(100, 20)
        Me.dtJT.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Suku Bunga (%)"
        '
        'txtBunga
        '
        Me.txtBunga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBunga.Location = New System.Drawing.Point(130, 142)
        Me.txtBunga.Name = "txtBunga"
        Me.txtBunga.Size = New System.Drawing.Size(60, 20)
        Me.txtBunga.TabIndex = 12
        '
        'chkTahunan
        '
        Me.chkTahunan.AutoSize = True
        Me.chkTahunan.Location = New System.Drawing.Point(196, 142)
        Me.chkTahunan.Name = "chkTahunan"
        Me.chkTahunan.Size = New System.Drawing.Size(100, 17)
        Me.chkTahunan.TabIndex = 13
        Me.chkTahunan.Text = "Per Tahun"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Simpanan"
        '
        'txtSimpanan
        '
        Me.txtSimpanan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSimpanan.Location = New System.Drawing.Point(130, 168)
        Me.txtSimpanan.Name = "txtSimpanan"
        Me.txtSimpanan.Size = New System.Drawing.Size(120, 20)
        Me.txtSimpanan.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Rek. Tabungan"
        '
        'txtTBS_Rek
        '
        Me.txtTBS_Rek.Location = New System.Drawing.Point(130, 194)
        Me.txtTBS_Rek.Name = "txtTBS_Rek"
        Me.txtTBS_Rek.Size = New System.Drawing.Size(100, 20)
        Me.txtTBS_Rek.TabIndex = 17
        '
        'btnCariTBS
        '
        Me.btnCariTBS.Location = New System.Drawing.Point(236, 194)
        Me.btnCariTBS.Name = "btnCariTBS"
        Me.btnCariTBS.Size = New System.Drawing.Size(30, 23)
        Me.btnCariTBS.TabIndex = 18
        Me.btnCariTBS.Text = "..."
        Me.btnCariTBS.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Perpanjang Otomatis"
        '
        'cboAuto
        '
        Me.cboAuto.FormattingEnabled = True
        Me.cboAuto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuto.Location = New System.Drawing.Point(130, 220)
        Me.cboAuto.Name = "cboAuto"
        Me.cboAuto.Size = New System.Drawing.Size(220, 20)
        Me.cboAuto.TabIndex = 20
        '
        'Chk_Lama
        '
        Me.Chk_Lama.AutoSize = True
        Me.Chk_Lama.Location = New System.Drawing.Point(130, 246)
        Me.Chk_Lama.Name = "Chk_Lama"
        Me.Chk_Lama.Size = New System.Drawing.Size(120, 17)
        Me.Chk_Lama.TabIndex = 21
        Me.Chk_Lama.Text = "Data Lama"
        '
        'btnSimpan
        '
        Me.btnSimpan.Location = New System.Drawing.Point(12, 272)
        Me.btnSimpan.Name = "btnSimpan"
        Me.btnSimpan.Size = New System.Drawing.Size(75, 23)
        Me.btnSimpan.TabIndex = 22
        Me.btnSimpan.Text = "Simpan"
        Me.btnSimpan.UseVisualStyleBackColor = True
        '
        'btnBatal
        '
        Me.btnBatal.Location = New System.Drawing.Point(93, 272)
        Me.btnBatal.Name = "btnBatal"
        Me.btnBatal.Size = New System.Drawing.Size(75, 23)
        Me.btnBatal.TabIndex = 23
        Me.btnBatal.Text = "Batal"
        Me.btnBatal.UseVisualStyleBackColor = True
        '
        'btnSplit
        '
        Me.btnSplit.Location = New System.Drawing.Point(174, 272)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(75, 23)
        Me.btnSplit.TabIndex = 24
        Me.btnSplit.Text = "Split Bunga"
        Me.btnSplit.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(255, 272)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 25
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnTutup
        '
        Me.btnTutup.Location = New System.Drawing.Point(336, 272)
        Me.btnTutup.Name = "btnTutup"
        Me.btnTutup.Size = New System.Drawing.Size(75, 23)
        Me.btnTutup.TabIndex = 26
        Me.btnTutup.Text = "Tutup"
        Me.btnTutup.UseVisualStyleBackColor = True
        '
        'mnuPrint
        '
        Me.mnuPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailNasabah, Me.DetailNasabahBack})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(201, 48)
        '
        'DetailNasabah
        '
        Me.DetailNasabah.Name = "DetailNasabah"
        Me.DetailNasabah.Size = New System.Drawing.Size(200, 22)
        Me.DetailNasabah.Text = "Detail Nasabah"
        '
        'DetailNasabahBack
        '
        Me.DetailNasabahBack.Name = "DetailNasabahBack"
        Me.DetailNasabahBack.Size = New System.Drawing.Size(200, 22)
        Me.DetailNasabahBack.Text = "Detail Nasabah (Belakang)"
        '
        'TBJ_Nasabah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 312)
        Me.Controls.Add(Me.btnTutup)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnSplit)
        Me.Controls.Add(Me.btnBatal)
        Me.Controls.Add(Me.btnSimpan)
        Me.Controls.Add(Me.Chk_Lama)
        Me.Controls.Add(Me.cboAuto)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnCariTBS)
        Me.Controls.Add(Me.txtTBS_Rek)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtSimpanan)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkTahunan)
        Me.Controls.Add(Me.txtBunga)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtJT)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtJW)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtTgl_Simpan)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNama)
        Me.Controls.Add(Me.txtNo_ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNo_Rek)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "TBJ_Nasabah"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nasabah Deposito"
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
    Friend WithEvents dtTgl_Simpan As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtJW As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtJT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBunga As System.Windows.Forms.TextBox
    Friend WithEvents chkTahunan As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSimpanan As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTBS_Rek As System.Windows.Forms.TextBox
    Friend WithEvents btnCariTBS As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboAuto As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_Lama As System.Windows.Forms.CheckBox
    Friend WithEvents btnSimpan As System.Windows.Forms.Button
    Friend WithEvents btnBatal As System.Windows.Forms.Button
    Friend WithEvents btnSplit As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTutup As System.Windows.Forms.Button
    Friend WithEvents mnuPrint As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailNasabah As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailNasabahBack As System.Windows.Forms.ToolStripMenuItem
End Class
