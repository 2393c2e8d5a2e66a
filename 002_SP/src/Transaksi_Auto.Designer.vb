<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transaksi_Auto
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
        Me.txtNo = New System.Windows.Forms.TextBox()
        Me.btnCari = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTanggal = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNokun = New System.Windows.Forms.TextBox()
        Me.txtNakun = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKet = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbPosisi = New System.Windows.Forms.ComboBox()
        Me.txtNominal = New System.Windows.Forms.TextBox()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.DGJurnal = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDebet = New System.Windows.Forms.TextBox()
        Me.txtKredit = New System.Windows.Forms.TextBox()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.DGJurnal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No. Jurnal"
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(130, 12)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(120, 20)
        Me.txtNo.TabIndex = 1
        '
        'btnCari
        '
        Me.btnCari.Location = New System.Drawing.Point(256, 12)
        Me.btnCari.Name = "btnCari"
        Me.btnCari.Size = New System.Drawing.Size(75, 23)
        Me.btnCari.TabIndex = 2
        Me.btnCari.Text = "Tampilkan"
        Me.btnCari.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Tanggal"
        '
        'dtTanggal
        '
        Me.dtTanggal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTanggal.CustomFormat = "dd/MM/yyyy"
        Me.dtTanggal.Enabled = False
        Me.dtTanggal.Location = New System.Drawing.Point(130, 38)
        Me.dtTanggal.Name = "dtTanggal"
        Me.dtTanggal.Size = New System.Drawing.Size(100, 20)
        Me.dtTanggal.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Akun"
        '
        'txtNokun
        '
        Me.txtNokun.Location = New System.Drawing.Point(130, 64)
        Me.txtNokun.Name = "txtNokun"
        Me.txtNokun.Size = New System.Drawing.Size(80, 20)
        Me.txtNokun.TabIndex = 6
        '
        'txtNakun
        '
        Me.txtNakun.ReadOnly = True
        Me.txtNakun.Location = New System.Drawing.Point(216, 64)
        Me.txtNakun.Name = "txtNakun"
        Me.txtNakun.Size = New System.Drawing.Size(250, 20)
        Me.txtNakun.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Keterangan"
        '
        'txtKet
        '
        Me.txtKet.Location = New System.Drawing.Point(130, 90)
        Me.txtKet.Name = "txtKet"
        Me.txtKet.Size = New System.Drawing.Size(336, 20)
        Me.txtKet.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Posisi"
        '
        'cmbPosisi
        '
        Me.cmbPosisi.FormattingEnabled = True
        Me.cmbPosisi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosisi.Location = New System.Drawing.Point(130, 116)
        Me.cmbPosisi.Name = "cmbPosisi"
        Me.cmbPosisi.Size = New System.Drawing.Size(80, 20)
        Me.cmbPosisi.TabIndex = 11
        '
        'txtNominal
        '
        Me.txtNominal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNominal.Location = New System.Drawing.Point(216, 116)
        Me.txtNominal.Name = "txtNominal"
        Me.txtNominal.Size = New System.Drawing.Size(120, 20)
        Me.txtNominal.TabIndex = 12
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(342, 116)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 13
        Me.btnSubmit.Text = "Tambah"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'DGJurnal
        '
        Me.DGJurnal.AllowUserToAddRows = False
        Me.DGJurnal.AllowUserToDeleteRows = False
        Me.DGJurnal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGJurnal.ReadOnly = True
        Me.DGJurnal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGJurnal.Location = New System.Drawing.Point(12, 142)
        Me.DGJurnal.Name = "DGJurnal"
        Me.DGJurnal.Size = New System.Drawing.Size(616, 200)
        Me.DGJurnal.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 353)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Debet / Kredit"
        '
        'txtDebet
        '
        Me.txtDebet.ReadOnly = True
        Me.txtDebet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDebet.Location = New System.Drawing.Point(130, 350)
        Me.txtDebet.Name = "txtDebet"
        Me.txtDebet.Size = New System.Drawing.Size(120, 20)
        Me.txtDebet.TabIndex = 16
        '
        'txtKredit
        '
        Me.txtKredit.ReadOnly = True
        Me.txtKredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKredit.Location = New System.Drawing.Point(256, 350)
        Me.txtKredit.Name = "txtKredit"
        Me.txtKredit.Size = New System.Drawing.Size(120, 20)
        Me.txtKredit.TabIndex = 17
        '
        'txtBalance
        '
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBalance.Location = New System.Drawing.Point(382, 350)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(120, 20)
        Me.txtBalance.TabIndex = 18
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(12, 376)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 19
        Me.btnDelete.Text = "Hapus Baris"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(93, 376)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "Tutup"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Transaksi_Auto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 416)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.txtBalance)
        Me.Controls.Add(Me.txtKredit)
        Me.Controls.Add(Me.txtDebet)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DGJurnal)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.txtNominal)
        Me.Controls.Add(Me.cmbPosisi)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtKet)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNakun)
        Me.Controls.Add(Me.txtNokun)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtTanggal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCari)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Transaksi_Auto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jurnal Transaksi Otomatis"
        CType(Me.DGJurnal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents btnCari As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtTanggal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNokun As System.Windows.Forms.TextBox
    Friend WithEvents txtNakun As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbPosisi As System.Windows.Forms.ComboBox
    Friend WithEvents txtNominal As System.Windows.Forms.TextBox
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents DGJurnal As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDebet As System.Windows.Forms.TextBox
    Friend WithEvents txtKredit As System.Windows.Forms.TextBox
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
